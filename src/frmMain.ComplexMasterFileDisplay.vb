' Opens the maintenance form for the current master file and provides helpers for the master file
' grid and filter boxes. ShowComplexMasterFile builds a form name from the trimmed SecurityID of
' mcmCurrentMasterFile. It reuses an instance already loaded for that name and mode, or else maps
' the name to a default form instance. It then passes the master file, preload flag and mode
' through _IComplicatedMasterFile and shows the form. GetAllSiblings packs chosen grid columns of
' each row into fixed-width strings, AddAdditionalData cuts a packed string into the additional
' fields by their lengths, ClearFilter resets the filter boxes and reruns their validation, and
' GetColumnDataForColumn looks up column metadata.
Option Strict Off
Option Explicit On

Imports TELTANORSystem.TELTANORNetBase.LoggerWrapper
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Reports
Imports TELTANORNetDatabases

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
	Implements TELTANORSystem.TELTANORNetBase.ITerminator

#Region "#Variables"

#End Region

#Region "#MasterFileDataDisplay"

	''' <summary>
	''' Returns the shown form as _IComplicatedMasterFile, or Nothing when the SecurityID is
	''' unsupported or has no form, since Exit Function leaves the return value unset.
	''' </summary>
	Private Function ShowComplexMasterFile(ByVal pMode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE, Optional ByVal ModeAddNoPreload As Boolean = False) As _IComplicatedMasterFile

		Dim fmMaintForm As System.Windows.Forms.Form = Nothing                  'the maintenance form that will handle the display and updating 
		Dim sMaintFormName As String                        'the name of the maintenance form to show
		Dim cmfMasterFileObject As _IComplicatedMasterFile  'Generic masterfile interface for TELTANORMasterFile objects.

		' For example, a SecurityID of " TT05 " trims to "TT05" and gives "frmTT05MF".
		sMaintFormName = "frm" & Trim(mcmCurrentMasterFile.SecurityID) & "MF"
		' A form already loaded for this name and mode is reused, so the Select Case below applies
		' only when none is loaded.
		If IsComplexFormLoaded(sMaintFormName, pMode) Then
			fmMaintForm = GetComplexForm(sMaintFormName, pMode)
		Else
			Select Case sMaintFormName
				Case "frmSSNMF" : fmMaintForm = frmSSNMF
				Case "frmDAPMF" : fmMaintForm = frmDAPMF
				Case "frmDAPNMF" : fmMaintForm = frmDAPNMF
				Case "frmTT01MF" : fmMaintForm = frmTT01MF
				Case "frmTT02MF" : fmMaintForm = frmTT02MF
				Case "frmTT03MF" : fmMaintForm = frmTT03MF
				Case "frmTT04MF" : fmMaintForm = frmTT04MF
				Case "frmTT05MF" : fmMaintForm = frmTT05MF
				Case "frmTT06MF" : fmMaintForm = frmTT06MF
				Case "frmTT07MF" : fmMaintForm = frmTT07MF
				Case "frmTT08MF" : fmMaintForm = frmTT08MF
				Case "frmTT09MF" : fmMaintForm = frmTT09MF
				Case "frmTT10MF" : fmMaintForm = frmTT10MF
				Case "frmTT11MF" : fmMaintForm = frmTT11MF
				Case "frmTT16MF" : fmMaintForm = frmTT16MF
				Case "frmTT15MF" : fmMaintForm = frmTT15MF
				Case "frmSSMF" : fmMaintForm = frmSSMF
				Case "frmTT23MF" : fmMaintForm = frmTT23MF
				Case "frmWCMF" : fmMaintForm = frmWCMF
				Case "frmPBMF" : fmMaintForm = frmPBMF
				Case "frmCRMF" : fmMaintForm = frmCRMF
				Case "frmBPRMF" : fmMaintForm = frmBPRMF
				Case "frmHOMF" : fmMaintForm = frmHOMF
				Case "frmJCMF" : fmMaintForm = frmJCMF
				Case "frmLOMF" : fmMaintForm = frmLOMF
				Case "frmPFMF" : fmMaintForm = frmPFMF
				Case "frmPAMF" : fmMaintForm = frmPAMF
				Case "frmBDMF" : fmMaintForm = frmBDMF
				Case "frmCAMF" : fmMaintForm = frmCAMF
				Case "frmCVMF" : fmMaintForm = frmCVMF
				Case "frmCWMF" : fmMaintForm = frmCWMF
				Case "frmCBMF" : fmMaintForm = frmCBMF
				Case "frmDPMF" : fmMaintForm = frmDPMF
				Case "frmAFMF" : fmMaintForm = frmAFMF
				Case "frmAIMF" : fmMaintForm = frmAIMF
				Case "frmLOCMF" : fmMaintForm = frmLOCMF
				Case "frmIRMF" : fmMaintForm = frmIRMF
				Case "frmPDMF" : fmMaintForm = frmPDMF
				Case "frmACMF" : fmMaintForm = frmACMF
				Case "frmASMF" : fmMaintForm = frmASMF
				Case "frmBCTMF" : fmMaintForm = frmBCTMF
				Case "frmDSMF" : fmMaintForm = frmDSMF
				Case "frmPEGMF" : fmMaintForm = frmPEMF
				Case "frmPYNMF" : fmMaintForm = frmPYNMF
				Case "frmPSMF" : fmMaintForm = frmPSMF
				Case "frmREMF" : fmMaintForm = frmREMF
				Case "frmSDMF" : fmMaintForm = frmSDMF
				Case "frmSPMF" : fmMaintForm = frmSPMF
				Case "frmVFMF" : fmMaintForm = frmVFMF
				Case "frmVDMF" : fmMaintForm = frmVDMF
				Case "frmGMAPMF" : fmMaintForm = frmGMAPMF
				Case "frmBMCAMF" : fmMaintForm = frmBMCAMF
				Case "frmBMLCMF" : fmMaintForm = frmBMLCMF
				Case "frmBMCLMF" : fmMaintForm = frmBMCLMF
				Case "frmBMFTMF" : fmMaintForm = frmBMFTMF
				Case "frmBMPAMF" : fmMaintForm = frmBMPAMF
				Case "frmBMPKMF" : fmMaintForm = frmBMPKMF
				Case "frmTT24MF", "frmTT22MF"
					MsgBox(Trim(mcmCurrentMasterFile.Description) & " (" & Trim(mcmCurrentMasterFile.SecurityID) & ") is not yet supported.", MsgBoxStyle.Critical)
					ShowComplexMasterFile = Nothing
					Exit Function
				' These four SC names share one form; it gets the current master file below, which
				' carries the specific SecurityID.
				Case "frmSCSTMF", "frmSCTBMF", "frmSCEPMF", "frmSCETMF" : fmMaintForm = frmSTRSCodes
				Case "frmVRCMF" : fmMaintForm = frmVRCMF
				' Any name not listed reaches here, shows the message and returns Nothing without
				' touching a form.
				Case Else : MsgBox(Trim(mcmCurrentMasterFile.Description) & " (" & Trim(mcmCurrentMasterFile.SecurityID) & ") does not have a data form to show", MsgBoxStyle.Critical) : Exit Function
			End Select
		End If

		'Set the necessary properties.
		cmfMasterFileObject = fmMaintForm

		' These are set before Show, so they are in place when the form is displayed.
		cmfMasterFileObject.MasterFile = mcmCurrentMasterFile
		cmfMasterFileObject.ModeAddNoPreload = ModeAddNoPreload
		' Only the three listed modes are copied; any other pMode leaves the form's Mode as it
		' was.
		Select Case pMode
			Case TELTANOREnumerations.DATA_FORM_MODE.dfmInquiry : cmfMasterFileObject.Mode = TELTANOREnumerations.DATA_FORM_MODE.dfmInquiry
			Case TELTANOREnumerations.DATA_FORM_MODE.dfmNew : cmfMasterFileObject.Mode = TELTANOREnumerations.DATA_FORM_MODE.dfmNew
			Case TELTANOREnumerations.DATA_FORM_MODE.dfmUpdate : cmfMasterFileObject.Mode = TELTANOREnumerations.DATA_FORM_MODE.dfmUpdate
		End Select

		' Focus after Show also brings forward a reused form that was already open.
		fmMaintForm.Show()
		fmMaintForm.Focus()

		ShowComplexMasterFile = cmfMasterFileObject

	End Function

#End Region

#Region "#GRID SPECIFIC"

#Region "#UtilityRoutines"
	''' <summary>
	''' Each returned entry is the col1 value and the col2 value, each run through
	''' GetFixedLengthString at width 30, plus col3 when it is a valid column index. With the
	''' defaults (1, 2, -1) an entry is two 30-wide fields, and col3 is skipped.
	''' </summary>
	Friend Function GetAllSiblings(Optional ByVal col1 As Integer = 1, Optional ByVal col2 As Integer = 2, Optional ByVal col3 As Integer = -1) As String()


		Dim arrSiblings() As String


		Dim arrCandidateSiblingsToReturn() As String
		Dim intRow As Integer
		' Both start as 30 spaces, so the empty-grid result below is 60 spaces.
		Dim strCol1Data As String = Space(30)
		Dim strCol2Data As String = Space(30)
		Dim strCol3Data As String = ""
		Dim intNumberOfBlankRows As Integer


		With qgrdMasterFileData
			'----------------------------------------------------------------------------------------------
			'Handle the case that there are no rows in the grid on the form
			'----------------------------------------------------------------------------------------------
			If .GetTotalRows = 0 Then
				' An empty grid yields a one-entry array of blanks, not an empty array.
				ReDim arrSiblings(0)
				arrSiblings(0) = New String((strCol1Data & strCol2Data).ToCharArray)
				GetAllSiblings = arrSiblings
				Exit Function
			End If

			'----------------------------------------------------------------------------------------------
			'   Handle the case where the last row in the grid is a new, blank row.
			'----------------------------------------------------------------------------------------------
			If (.GetCellValue(0, .GetTotalRows - 1) Is Nothing OrElse BlankStringValue(.GetCellValue(0, .GetTotalRows - 1).ToString)) _
				AndAlso Trim(mcmCurrentMasterFile.SecurityID) <> "SCST" _
				AndAlso Trim(mcmCurrentMasterFile.SecurityID) <> "SCTB" _
				AndAlso Trim(mcmCurrentMasterFile.SecurityID) <> "SCEP" _
				AndAlso Trim(mcmCurrentMasterFile.SecurityID) <> "SCET" Then
				' A last row whose column 0 is Nothing or blank counts as the new entry row and is
				' left out. The four SC security IDs are exempt and keep every row.
				intNumberOfBlankRows = 1
			End If

			' Example: with 5 rows and a blank last row, the array gets indices 0 to 3 and the
			' loop reads rows 0 to 3. With a single blank row, the array gets one slot but the
			' loop runs 0 to -1 and never fills it.
			If .GetTotalRows = 1 Then
				ReDim arrCandidateSiblingsToReturn(0)
			Else
				ReDim arrCandidateSiblingsToReturn(.GetTotalRows - (1 + intNumberOfBlankRows))
			End If

			For intRow = 0 To .GetTotalRows - (1 + intNumberOfBlankRows)

				' A row with Nothing in col1 or col2 leaves its slot Nothing, so callers may
				' receive Nothing entries.
				If Not .GetCellValue(col1, intRow) Is Nothing AndAlso Not .GetCellValue(col2, intRow) Is Nothing Then
					strCol1Data = GetFixedLengthString(.GetCellValue(col1, intRow).ToString, 30, " "c, True)
					strCol2Data = GetFixedLengthString(.GetCellValue(col2, intRow).ToString, 30, " "c, True)
					' A col3 outside the grid's columns, such as the default -1, falls back to the
					' two-column form.
					If (col3 >= 0 AndAlso col3 < .Columns.Count) Then
						strCol3Data = GetFixedLengthString(Convert.ToString(.GetCellValue(col3, intRow)), 30, " "c, True)
						arrCandidateSiblingsToReturn(intRow) = New String((strCol1Data & strCol2Data & strCol3Data).ToCharArray)
					Else
						arrCandidateSiblingsToReturn(intRow) = New String((strCol1Data & strCol2Data).ToCharArray)
					End If
				End If

			Next intRow
		End With

		' The result is a new array with the same length and entries as the candidate array.
		ReDim arrSiblings(arrCandidateSiblingsToReturn.Length - 1)
		Array.Copy(sourceArray:=arrCandidateSiblingsToReturn, destinationArray:=arrSiblings, length:=arrCandidateSiblingsToReturn.Length)

		GetAllSiblings = arrSiblings

	End Function

	''' <summary>
	''' Fields are cut one after another from pstrData using each additional field's FieldLength.
	''' Mid is 1-based, so the position starts at 1. Example: lengths 5 and 3 on "ABCDEFGHXYZ" give
	''' "ABCDE" and "FGH"; a field starting past the end of the string gets an empty string.
	''' </summary>
	Private Sub AddAdditionalData(ByRef psmMasterFile As SimpleMasterFileData, ByVal pstrData As String)
		Dim intIndex As Integer
		Dim intCurPosition As Integer = 1

		intCurPosition = 1
		With psmMasterFile
			For intIndex = 0 To .NumberOfAdditionalFields - 1
				Dim thisAddlDataRec As modGlobal.AdditionalData = .GetAddlDataRec(intIndex)
				.AddDataToAdditionalField(intIndex, Mid(pstrData, intCurPosition, thisAddlDataRec.FieldLength))
				intCurPosition += thisAddlDataRec.FieldLength
			Next intIndex
		End With
	End Sub

	''' <summary>
	''' The DiNo box returns to the user's default DiNo and the other boxes are emptied.
	''' </summary>
	Private Sub ClearFilter()
		qtbDiNo.Text = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo
		qtbName.Text = ""
		qtbCode.Text = ""
		qtbCodeTo.Text = ""
		qtbCodeFrom.Text = ""

		' The validating handler is called directly for each box with Cancel False, so whatever it
		' derives from the box contents is recomputed for the cleared values.
		qtxtFilter_Validating(qtbDiNo, New System.ComponentModel.CancelEventArgs(Cancel:=False))
		qtxtFilter_Validating(qtbName, New System.ComponentModel.CancelEventArgs(Cancel:=False))
		qtxtFilter_Validating(qtbCode, New System.ComponentModel.CancelEventArgs(Cancel:=False))
		qtxtFilter_Validating(qtbCodeTo, New System.ComponentModel.CancelEventArgs(Cancel:=False))
		qtxtFilter_Validating(qtbCodeFrom, New System.ComponentModel.CancelEventArgs(Cancel:=False))

	End Sub

	''' <summary>
	''' Scans mcdColumnData in order and returns the first entry whose ColumnNumber equals pintCol.
	''' </summary>
	Private Function GetColumnDataForColumn(ByVal pintCol As Short) As ColumnData

		Dim intIndex As Integer

		For intIndex = 0 To UBound(mcdColumnData)
			If mcdColumnData(intIndex).ColumnNumber = pintCol Then
				GetColumnDataForColumn = mcdColumnData(intIndex)
				Exit Function
			End If
		Next intIndex
		' Reached only when no entry matches.
		GetColumnDataForColumn = Nothing
	End Function

#End Region

#End Region

End Class
