' Runs the form's load and close lifecycle and fills its lookup tables from server master-file
' records. Load calls its setup steps in a fixed order. It then either sets the dropdowns from the
' first-column key of the main form's current master-file row or shows a blank grid. Closing with
' unsaved add or change edits asks the user first, and settings are saved either way.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Validation
Imports System.Windows.Forms

Partial Public Class frmACMF
	Inherits System.Windows.Forms.Form
	Implements _IComplicatedMasterFile

#Region "Declarations"

#End Region

#Region "kitworks"
	Private Sub frmACMF_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
		If Me.Dirty Then
			'changes were made; warn them
			If Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.CHANGE_MODE OrElse Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
				' Answering No cancels the close, but SaveSettings below still runs.
				If Me.Dirty AndAlso MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
					e.Cancel = True
				End If
			End If
		End If
		Me.SaveSettings()
	End Sub

	Private Sub frmACMF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		BuildDT()
		LoadMasterFiles()
		LoadDropDowns()
		BuildGrid()
		LoadSettings()
		SetUpStatusStrips()
		SetupIcons()

		' Preloads unless this is add mode with ModeAddNoPreload set.
		If Me.Mode <> TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE OrElse ModeAddNoPreload = False Then
			Dim sKey As String = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString
			SetDropDowns(sKey)
		Else
			LoadBlankGrid()
		End If

		EnableDisableFields()
	End Sub
#End Region

#Region "Form Methods"
	Private Function LoadMasterFiles() As String
		Dim lstValues() As String
		Dim drNew As DataRow
		Dim I As Integer

		'LEAVE GROUP
		lstValues = GlobalServerCalls.CallForMasterFileData("LG  ", TELTANORClass.UserDiNo, "", "", "", "", "", True)
		' Each table starts with an empty row, giving the combo an empty choice.
		drNew = _LeaveGroup.NewRow
		drNew!Value = ""
		drNew!Description = ""
		_LeaveGroup.Rows.Add(drNew)
		For I = 0 To UBound(lstValues)
			' Only records starting with D are kept; characters 4-5 are the code and 6-35 the
			' text, so code AB gives Value AB and Description "AB - " plus that text.
			If Mid$(lstValues(I), 1, 1) = "D" Then
				drNew = _LeaveGroup.NewRow
				drNew!Value = Mid$(lstValues(I), 4, 2)
				drNew!Description = Mid$(lstValues(I), 4, 2) & " - " & Mid$(lstValues(I), 6, 30)
				_LeaveGroup.Rows.Add(drNew)
			End If
		Next I
		_FormLoading = True
		With cboLeaveGroups
			' Ascending sort on Description puts the empty row first.
			.DataSource = New DataView(_LeaveGroup, "", "Description asc", DataViewRowState.CurrentRows)
			.ValueMember = "Value"
			.DisplayMember = "Description"
		End With

		'FTE CODES
		lstValues = GlobalServerCalls.CallForMasterFileData("AF  ", TELTANORClass.UserDiNo, "", "", "", "", "", True)
		drNew = _FTECode.NewRow
		drNew!Value = ""
		drNew!Description = ""
		_FTECode.Rows.Add(drNew)
		For I = 0 To UBound(lstValues)
			If Mid$(lstValues(I), 1, 1) = "D" Then
				drNew = _FTECode.NewRow
				drNew!Value = Mid$(lstValues(I), 4, 2)
				' Here, unlike leave groups, Description is just the two-character code.
				drNew!Description = Mid$(lstValues(I), 4, 2)
				_FTECode.Rows.Add(drNew)
			End If
		Next I

		'ROLL CODE
		lstValues = GlobalServerCalls.CallForMasterFileData("RO  ", TELTANORClass.UserDiNo, "", "", "", "", "", True)
		drNew = _RollCode.NewRow
		drNew!Value = ""
		drNew!Description = ""
		_RollCode.Rows.Add(drNew)
		For I = 0 To UBound(lstValues)
			If Mid$(lstValues(I), 1, 1) = "D" Then
				drNew = _RollCode.NewRow
				drNew!Value = Mid$(lstValues(I), 4, 2)
				drNew!Description = Mid$(lstValues(I), 4, 2)
				_RollCode.Rows.Add(drNew)
			End If
		Next I

		' Always returns an empty string; the filled tables are the real result.
		Return ""

	End Function

#End Region
End Class
