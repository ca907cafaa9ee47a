' Implements the master-file interface for accrual bucket rules. It validates a ten-row bucket
' grid, clears controls and enables them by data mode, and sets up the status strip, icons and
' caption. GetComplicatedMasterFileRecord builds a server record call from the user's district and
' year plus a key. That key comes from the main form's grid, the sibling combo or the copy combos.
' A "03" reply is parsed into _ACRules and the form is filled through Setdata, and
' EnableDisableFields then refreshes the controls whether or not the fetch worked. LoadSiblings
' rebuilds _Siblings and binds it to cboSiblings while _FormLoading is raised.
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal

Partial Public Class frmACMF
	Inherits System.Windows.Forms.Form
	Implements _IComplicatedMasterFile

#Region "IComplicatedMasterFile Implementation"

#Region "Verification routines"

	''' <summary>
	''' Any exception (for example a null cell value or a non-numeric amount) makes Verify return
	''' False with a general message. Otherwise the first failing check wins, shows its message and moves
	''' focus to the offending cell.
	''' </summary>
	Private Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify

		' Raises the Validating events of the child controls before any grid value is read.
		Me.ValidateChildren()

		Try
			Dim intRow As Integer
			Dim intNext As Integer

			With Me.qgrdACBuckets

				' Rows 0 to 9 are buckets 1 to 10, so a row index is the bucket number minus one.
				' The reset-rule check below depends on this. A grid with fewer rows throws, and
				' the catch reports the general message.
				For intRow = 0 To 9

					If .Rows(intRow).ReadOnly = False Then

						' Compares the values as numbers. A carry over of 40 against a maximum of
						' 30 fails, while 30 against 30 passes. A filled carry over with a blank
						' maximum also fails.
						If .Item(_GRD_CARRY_OVER, intRow).Value.ToString <> "" AndAlso _
							(.Item(_GRD_MAX_ACCR, intRow).Value.ToString = "" OrElse _
							 CDbl(.Item(_GRD_CARRY_OVER, intRow).Value.ToString) > CDbl(.Item(_GRD_MAX_ACCR, intRow).Value.ToString)) Then

							DisplayMessage("Carry Over amount must be less than or equal to Maximum Accrual")
							.GotoCell(intRow, _GRD_CARRY_OVER, True)
							Verify = False
							Exit Function

						End If

						' Any non-blank work calendar needs a Calc FTE of HA, AP or HW. Case is
						' ignored here.
						If .Item(_GRD_WORK_CAL, intRow).Value.ToString <> "" Then

							Select Case .Item(_GRD_CALC_FTE, intRow).Value.ToString.ToUpper

								Case "HA", "AP", "HW"
								Case Else
									DisplayMessage("Calc FTE must be AP, HA, or HW when used with work calendar.")
									.GotoCell(intRow, _GRD_CALC_FTE, True)
									Verify = False
									Exit Function

							End Select

						End If

						' The rule is padded to two characters so Mid always finds a second
						' character. Only rules that start with B or E are checked. Their second
						' character names another bucket, where 1 to 9 are buckets 1 to 9 and 0 is
						' bucket 10.
						Select Case Mid(.Item(_GRD_RESET_RULE, intRow).Value.ToString.PadRight(2, " "c), 1, 1)

							Case "B", "E"
								If IsNumeric(Mid(.Item(_GRD_RESET_RULE, intRow).Value.ToString.PadRight(2, " "c), 2, 1)) Then
									' AndAlso binds tighter than OrElse. So this fails when the
									' digit equals this row's bucket number, or when the digit is
									' 0 on row 9 (bucket 10). For example, "B3" on row 2 (bucket
									' 3) fails.
									If CInt(Mid(.Item(_GRD_RESET_RULE, intRow).Value.ToString.PadRight(2, " "c), 2, 1)) = intRow + 1 _
											OrElse CInt(Mid(.Item(_GRD_RESET_RULE, intRow).Value.ToString.PadRight(2, " "c), 2, 1)) = 0 _
											AndAlso intRow = 9 Then

										DisplayMessage("The second character of the Reset Rule cannot be the same as the bucket number.")
										.GotoCell(intRow, _GRD_RESET_RULE, True)
										Verify = False
										Exit Function
									Else
										' Maps the digit to a row index: 0 becomes row 9 and any
										' other digit d becomes row d-1, so "E4" points at row 3.
										' A referenced bucket whose bucket cell is read-only is
										' reported as missing, using its 1-based number.
										intNext = CInt(Mid(.Item(_GRD_RESET_RULE, intRow).Value.ToString.PadRight(2, " "c), 2, 1))

										If intNext = 0 Then
											intNext = 9
										Else
											intNext = intNext - 1
										End If
										If .Item(_GRD_BUCKET, intNext).ReadOnly Then
											DisplayMessage("Bucket number " & CStr(intNext + 1) & " does not exist.")
											.GotoCell(intRow, _GRD_RESET_RULE, True)
											Verify = False
											Exit Function
										End If

									End If

								End If

						End Select

						' Treats every column from _GRD_J through _GRD_J3 as a month flag.
						' Accepted values are X, Y, N, blank or a single space, in any case.
						For intNext = _GRD_J To _GRD_J3

							Select Case .Item(intNext, intRow).Value.ToString.ToUpper

								Case "X", "Y", "N", "", " "
								Case Else
									DisplayMessage("Valid values for Month fields are 'X', 'Y', or 'N'.")
									.GotoCell(intRow, intNext, True)
									Verify = False
									Exit Function

							End Select

						Next intNext

						' Unlike Calc FTE, the work calendar code is matched with case. Y# needs a
						' day count, YR needs both ends of a day range, and YD needs a day count
						' and a roll code.
						Select Case .Item(_GRD_WORK_CAL, intRow).Value.ToString

							Case "Y#"

								If .Item(_GRD_WORK_CAL2, intRow).Value.ToString = "" Then
									DisplayMessage("The minimum number of days is required.")
									.GotoCell(intRow, _GRD_WORK_CAL2, True)
									Verify = False
									Exit Function
								End If

							Case "YR"

								If .Item(_GRD_WORK_CAL2, intRow).Value.ToString = "" Then
									DisplayMessage("The first day for day range is required.")
									.GotoCell(intRow, _GRD_WORK_CAL2, True)
									Verify = False
									Exit Function
								End If

								If .Item(_GRD_WORK_CAL3, intRow).Value.ToString = "" Then
									DisplayMessage("The last day for day range is required.")
									.GotoCell(intRow, _GRD_WORK_CAL3, True)
									Verify = False
									Exit Function
								End If

								' Text that is not an integer throws, and the catch reports it. A
								' first day of 5 with a last day of 3 fails, and focus goes to the
								' last-day cell.
								If CInt(.Item(_GRD_WORK_CAL2, intRow).Value.ToString) > CInt(.Item(_GRD_WORK_CAL3, intRow).Value.ToString) Then
									DisplayMessage("The last day cannot be before first day.")
									.GotoCell(intRow, _GRD_WORK_CAL3, True)
									Verify = False
									Exit Function
								End If

							Case "YD"

								If .Item(_GRD_WORK_CAL2, intRow).Value.ToString = "" Then
									DisplayMessage("The number of days to earn one months accrual is required.")
									.GotoCell(intRow, _GRD_WORK_CAL2, True)
									Verify = False
									Exit Function
								End If

								' The roll code must be filled for YD, but focus still goes to the days
								' cell.
								If .Item(_GRD_ROLL_CODE, intRow).Value.ToString = "" Then
									DisplayMessage("Roll Code Required for 'YD' Work Calendar.")
									.GotoCell(intRow, _GRD_WORK_CAL2, True)
									Verify = False
									Exit Function
								End If

						End Select

						If Not .Item(_GRD_WORK_CAL2, intRow).ReadOnly Then

							Select Case .Item(_GRD_WORK_CAL2, intRow).Value.ToString

								Case ""

							End Select

						End If

					End If

				Next intRow

			End With

		Catch ex As System.Exception

			DisplayMessage("A grid value is missing or is not a valid number.")
			Verify = False
			Exit Function

		End Try


		' Reached only when every editable row passes every check.
		Verify = True

	End Function

#End Region

#Region "Clear Screen"

	''' <summary>
	''' Looks only at the form's direct child controls, matched by type name. Text boxes other than
	''' txtFY are blanked and check boxes are unchecked. Any unexpected failure quietly ends the
	''' clearing partway through.
	''' </summary>
	Private Sub ClearScreen()

		Try

			Dim objControl As Control 'variable used to reference a control.

			For Each objControl In Me.Controls

				Select Case TypeName(objControl)

					Case "TELTANORTextBox"

						If objControl.Name <> "txtFY" Then objControl.Text = ""

					Case "TELTANORComboBox"

						Dim cboTemp As TELTANORComboBox = CType(objControl, TELTANORComboBox)

						' Tries "", then " ", then "0" as the selected value and stops at the
						' first one that leaves a selection. The exception from each attempt is
						' ignored, so a combo matching none of the three keeps no selection.
						Try
							cboTemp.SelectedValue = ""
						Catch ex As Exception
						End Try

						If cboTemp.SelectedValue Is Nothing Then

							Try
								cboTemp.SelectedValue = " "
							Catch ex As Exception
							End Try

							If cboTemp.SelectedValue Is Nothing Then

								Try
									cboTemp.SelectedValue = "0"
								Catch ex As Exception
								End Try

							End If

						End If

					Case "TELTANORCheckBox"

						Dim chkTemp As TELTANORCheckBox = CType(objControl, TELTANORCheckBox)

						chkTemp.Checked = False

				End Select

			Next objControl

			objControl = Nothing

		Catch excError As Exception

		End Try

	End Sub

#End Region

#Region "Enable/Disable fields based on current mode."

	''' <summary>
	''' Every menu item is set together with its toolbar twin. Each mode branch changes only the
	''' items it names, and every other item keeps its previous state. Navigation buttons follow the
	''' main form's OnFirstRow and OnLastRow, and any failure is ignored.
	''' </summary>
	Private Sub EnableDisableFields()

		Try

			Select Case Mode

				Case DATA_FORM_MODE.ADD_MODE

					'Adjust audit information.
					tslAudit.Visible = False

					mnuDelete.Enabled = False
					tsbDelete.Enabled = False

					mnuFirst.Enabled = False
					tsbFirst.Enabled = False

					mnuPrevious.Enabled = False
					tsbPrevious.Enabled = False

					mnuNext.Enabled = False
					tsbNext.Enabled = False

					mnuLast.Enabled = False
					tsbLast.Enabled = False

					'Enable the "Clear" option ONLY if we are in the "Add" mode.

					mnuClear.Enabled = True
					tsbClear.Enabled = True

					'  MAKE SURE THAT THE PRIMARY KEY FIELDS ARE ENABLED WHEN IN ADD MODE.

					Me.cboLeaveGroups.Enabled = True
					Me.cboServiceYears.Enabled = True

				' For an existing record the key combos (leave group and service years) are
				' disabled.
				Case DATA_FORM_MODE.OPEN_MODE, DATA_FORM_MODE.CHANGE_MODE

					mnuClear.Enabled = False
					tsbClear.Enabled = False

					mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
					tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow

					mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
					tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow

					mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow
					tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow

					mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow
					tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow

					Me.cboLeaveGroups.Enabled = False
					Me.cboServiceYears.Enabled = False

				Case DATA_FORM_MODE.INQUIRY_MODE

					mnuSave.Enabled = False
					tsbSave.Enabled = False

					mnuDelete.Enabled = False
					tsbDelete.Enabled = False

					mnuClear.Enabled = False
					tsbClear.Enabled = False

					mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
					tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow

					mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
					tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow

					mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow
					tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow

					mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow
					tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow

					' Disables every direct child control except tool strips and menu strips.
					' Status strips derive from ToolStrip, so they also stay enabled.
					For Each objControl As Control In Me.Controls

						If Not TypeOf (objControl) Is ToolStrip AndAlso _
							Not TypeOf (objControl) Is MenuStrip Then

							objControl.Enabled = False

						End If

					Next objControl

			End Select

		Catch ex As Exception

		End Try

	End Sub

#End Region

#Region "SetFormMode"

	''' <summary>
	''' Shows the mode name in the status panel. Any failure is ignored, for example when _SSManager
	''' has not been created yet. Switching to inquiry also clears Dirty.
	''' </summary>
	Private Sub SetFormMode(datamode As DATA_FORM_MODE)
		Try
			_SSManager.DataAccessModePanel.Text = modGlobal.ModeString(datamode)
		Catch ex As Exception

		End Try

		If datamode = DATA_FORM_MODE.INQUIRY_MODE Then
			Dirty = False
		End If
	End Sub

#End Region

#Region "Setup Status Strips"

	Private Sub SetUpStatusStrips()

		' SetFormMode updates its mode panel through the _SSManager created here.
		_SSManager = New TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager(Me)

		_SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.DefaultMode, Mode)

		ssStatus.BringToFront()

		' The caption includes the user's district number and the current district's name.
		CoreRoutines.SetupFormCaption(Me, _MyTitle, TELTANORClass.UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")

	End Sub

#End Region

#Region "Setup grid icons"

	''' <summary>
	''' Each menu item and its toolbar button get the same icon. The tooltips show the shortcut
	''' keys.
	''' </summary>
	Private Sub SetupIcons()

		Me.Icon = GetTELTANORIcon("icoQSSPERSONNEL24")

		Me.mnuSave.Image = GetTELTANORIcon("icoDISJ24").ToBitmap
		Me.tsbSave.Image = GetTELTANORIcon("icoDISJ24").ToBitmap
		Me.tsbSave.ToolTipText = "Save - [F9]"

		Me.mnuExit.Image = GetTELTANORIcon("icoEXITS24").ToBitmap
		Me.tsbExit.ToolTipText = "Close/Cancel - [F12]"
		Me.tsbExit.Image = GetTELTANORIcon("icoEXITS24").ToBitmap

		Me.mnuClear.Image = GetTELTANORIcon("icoERASE24").ToBitmap
		Me.tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
		Me.tsbClear.Image = GetTELTANORIcon("icoERASE24").ToBitmap

		Me.mnuDelete.Image = GetTELTANORIcon("icoDELETE24").ToBitmap
		Me.tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
		Me.tsbDelete.Image = GetTELTANORIcon("icoDELETE24").ToBitmap

		Me.mnuFirst.Image = GetTELTANORIcon("icoSTART24").ToBitmap
		Me.tsbFirst.ToolTipText = "First - [Shift + F5]"
		Me.tsbFirst.Image = GetTELTANORIcon("icoSTART24").ToBitmap

		Me.mnuNext.Image = GetTELTANORIcon("icoNEXT24").ToBitmap
		Me.tsbNext.ToolTipText = "Next - [F5]"
		Me.tsbNext.Image = GetTELTANORIcon("icoNEXT24").ToBitmap

		Me.mnuPrevious.Image = GetTELTANORIcon("icoPREVIOUS24").ToBitmap
		Me.tsbPrevious.ToolTipText = "Previous - [F6]"
		Me.tsbPrevious.Image = GetTELTANORIcon("icoPREVIOUS24").ToBitmap

		Me.mnuLast.Image = GetTELTANORIcon("icoLAST24").ToBitmap
		Me.tsbLast.ToolTipText = "Last - [Shift + F6]"
		Me.tsbLast.Image = GetTELTANORIcon("icoLAST24").ToBitmap

		Me.mnuPrintScreen.Image = GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
		Me.tsbPrintScreen.ToolTipText = "Print Screen [F11]"
		Me.tsbPrintScreen.Image = GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap

	End Sub

	''' <summary>
	''' Builds "ID-date-time" from the trimmed ID, the date formatted by getMMDDYYYYDateFromDate and
	''' the formatted time. Despite their names, the date and time parameters are a Date and an
	''' Integer. Any failure returns an empty string.
	''' </summary>
	Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Integer) As String

		Dim strAuditInfo As String = ""

		Try
			' The time integer is left-padded with zeros to eight digits before formatting, so
			' 93015 becomes "00093015".
			strAuditInfo = strID.Trim & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))

		Catch ex As Exception

		End Try

		CreateAuditInfo = strAuditInfo

	End Function

#End Region

#Region "General IComplicatedMasterfile implementation."

	''' <summary>
	''' Display a message in the main form status bar.
	''' </summary>
	''' <param name="pstrMessage">The message to display</param>
	Private Sub DisplayMessage(pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
		' Does nothing when the status label does not exist yet.
		Try
			If tslStatus Is Nothing Then
				Exit Sub
			End If

			tslStatus.Text = pstrMessage

		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Get a complicated master file record from the database.
	''' </summary>
	Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
		Try
			Dim objRecordCall As New GlobalServerCalls.RecordCall				   'Comm. block storing information about the reccord we need to access.
			Dim strResponse As String						   'Response from the server.
			' Cleared before the call so that a reply other than a parsed "03" never fills the
			' form from an earlier record.
			_ACRules = Nothing

			If _boofromCopy = True Then
				' Stops the server call from showing message boxes during a copy lookup.
				GlobalServerCalls._DoNotShowMessageBox = True
			End If

			With objRecordCall

				.District = TELTANORClass.UserDiNo
				.FY = TELTANORClass.UserYear

				' Normally the key is the district followed by the first cell of the main grid's
				' current row. When that cell is Nothing, the key is the district padded to two
				' digits followed by the trimmed sibling selection.
				If Not IsNothing(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow)) Then
					.MFKey = .District & EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString
				Else
					.MFKey = ""
					.MFKey =
						TELTANORClass.UserDiNo.PadLeft(2, "0"c) &
						Trim(Me.cboSiblings.SelectedValue.ToString)
				End If

				' Copy mode replaces the key with the padded district, the leave group, a hyphen
				' and the copy service years. District "7", group "AB" and years "05" give
				' "07AB-05".
				If _boofromCopy = True Then
					.MFKey = TELTANORClass.UserDiNo.PadLeft(2, "0"c) &
						Trim(Me.cboLeaveGroups.SelectedValue.ToString & "-" & Trim(Me.cboServiceYearsCopy.SelectedValue.ToString))
				End If

				.MFID = _MasterFile.SecurityID

				.RC_AdditionalData = ""

			End With

			strResponse = GlobalServerCalls.CallForMasterfileRecord(objRecordCall, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)

			' Only "03" is parsed. "04" reports a missing file in copy mode and no server response
			' otherwise.
			Select Case strResponse

				Case "03"

					Try

						' The record length comes from GetSize for the server data type. If the
						' stored record is shorter than that length, Substring throws and the
						' parse error message is shown.
						Dim iSize As Integer = M_ABT_AC_RULES.GetSize(EntryPoint._MySocketProxy.ServerDataType)
						' QDBI records are parsed over a length shortened by 20.
						If EntryPoint._MySocketProxy.ServerDataType = "QDBI" Then
							iSize = iSize - 20
						End If

						_ACRules = Nothing
						' A parse failure leaves AcrDiNo Nothing, so the form is not filled from
						' it.
						_ACRules = _ACRules.FromString(GlobalServerCalls._LastMFRecord.Substring(0, iSize), EntryPoint._MySocketProxy.ServerDataType)

					Catch ex As Exception
						DisplayMessage("Unable to read the accrual rules: " & ex.Message)
					End Try


				Case "04"

					If _boofromCopy = True Then
						DisplayMessage("The selected file does not exist.")
					Else
						DisplayMessage("Server did not respond")
					End If

				Case Else

					DisplayMessage("Server did not respond")

			End Select

			' The form is filled only when parsing produced an AcrDiNo.
			If Not IsNothing(_ACRules.AcrDiNo) Then Setdata(Nothing)

		Catch ex As Exception

		End Try

		' Runs even after a failed fetch. Clearing the copy flag means the next fetch builds its
		' key the normal way.
		EnableDisableFields()
		_boofromCopy = False
	End Sub

	''' <summary>
	''' Looks up a record by the given key, which is used exactly as passed with no district prefix
	''' added. The parse goes into a local record, so form state is not touched. Returns True only
	''' when the parsed record has an AcrDiNo; any other reply, a parse failure or an exception
	''' returns False.
	''' </summary>
	Public Function DoesRecordExist(key As String) As Boolean
		Try
			Dim objRecordCall As New GlobalServerCalls.RecordCall
			Dim strResponse As String
			Dim objRecord As M_ABT_AC_RULES

			objRecord = Nothing

			With objRecordCall
				.District = TELTANORClass.UserDiNo
				.FY = TELTANORClass.UserYear
				.MFKey = key
				.MFID = _MasterFile.SecurityID
				.RC_AdditionalData = ""
			End With

			strResponse = GlobalServerCalls.CallForMasterfileRecord(objRecordCall, GlobalServerCalls.MFOption.MF_OPTION_GET, True, 0, 0)

			If strResponse = "03" Then
				Try

					objRecord = Nothing

					Dim iSize As Integer = M_ABT_AC_RULES.GetSize(EntryPoint._MySocketProxy.ServerDataType)
					If EntryPoint._MySocketProxy.ServerDataType = "QDBI" Then
						iSize = iSize - 20
					End If

					objRecord = objRecord.FromString(GlobalServerCalls._LastMFRecord.Substring(0, iSize), EntryPoint._MySocketProxy.ServerDataType)

				Catch ex As Exception

				End Try
			End If

			If Not IsNothing(objRecord.AcrDiNo) Then
				Return True
			Else
				Return False
			End If

		Catch ex As Exception
		End Try

		Return False
	End Function

	''' <summary>
	''' Loads the siblings for the current details record into the form.
	''' </summary>
	''' <param name="pstrSibs">The array of strings containing the sibling IDs and aditional data</param>
	Public Sub LoadSiblings(ByRef pstrSibs As String(), Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings

		Try
			Dim dtrRow As DataRow
			Dim x As Integer
			Dim strTrans As String

			' Raised while the table and combo are rebuilt. The Finally block lowers it again even
			' when loading fails.
			_FormLoading = True
			_Siblings = New DataTable

			With _Siblings

				.Clear()
				.Columns.Add("Key", Type.GetType("System.String"))
				.Columns.Add("Description", Type.GetType("System.String"))

				' An empty array gives a UBound of -1, so no rows are added.
				For x = 0 To UBound(pstrSibs)
					strTrans = pstrSibs(x)

					dtrRow = .NewRow()

					' Only the first 30 characters are used, right-trimmed, as both key and
					' description. Anything after them is dropped, so "ABC-01" followed by padding
					' and extra data gives the key "ABC-01".
					dtrRow("Key") = RTrim(Mid(strTrans, 1, 30))
					dtrRow("Description") = RTrim(Mid(strTrans, 1, 30))

					.Rows.Add(dtrRow)
				Next

			End With

			With Me.cboSiblings

				.Clear()
				.DataSource = _Siblings
				.ValueMember = "Key"
				.DisplayMember = "Description"

				Try

					' Selects the sibling that matches the main grid's current key. A failure
					' leaves the combo's default selection.
					.SelectedValue = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim

				Catch ex As Exception

				End Try

			End With

		Catch ex As Exception

		Finally
			_FormLoading = False
		End Try

	End Sub

	Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord

	End Sub

#End Region

#End Region

End Class
