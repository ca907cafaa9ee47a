' Handles record navigation, printing, sibling selection, settings persistence, and save and
' validation for a master-file form whose record takes one of three shapes, chosen by radio
' buttons: global leave group, global site, or site plus leave group. The navigation handlers ask
' _mainForm to move, then SetDropDowns selects the returned code in cboSiblings, clears the grid
' and reloads the record. _FormLoading is raised during that reload so
' cboSiblings_SelectedIndexChanged ignores the programmatic change, and the wait cursor doubles as
' a busy flag against re-entry. Save runs Verify, rejects duplicate keys in add mode, copies the
' controls into a fresh _IntRules record, and has FillMapping copy the two mapping grids into it.
' It then wraps the serialized record in ComplexMasterFileData and calls SaveRecord.
Imports System.Windows.Forms
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Databases
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.GUI.Controls
Imports GlobalServerCalls

Imports Microsoft.VisualBasic

Partial Public Class frmIRMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Moves to the previous row. When the form is in edit or add mode and Dirty is set, the user
    ''' is asked whether to abandon the change, and answering No leaves the form untouched.
    ''' </summary>
    Private Sub tsbPrevious_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPrevious.Click, tsbPrevious.Click
        ' A wait cursor means another handler is still running, so a second click is ignored
        ' rather than starting an overlapping move.
        If Me.Cursor = System.Windows.Forms.Cursors.WaitCursor Then Exit Sub
        Dim sReturn As String

        Try
            Me.Cursor = Cursors.WaitCursor

            'if we are in add mode, check if the data changed
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_EDIT OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        ' Exit Sub inside the Try still runs the Finally block, so the cursor is
                        ' restored and _FormLoading is cleared.
                        Exit Sub
                    End If
                End If
            End If

            ' Set before moving so that SetDropDowns assigning cboSiblings.SelectedValue does not
            ' trigger a second navigation through cboSiblings_SelectedIndexChanged.
            _FormLoading = True
            sReturn = _mainForm.GoToPreviousRow(1)
            ' A blank or whitespace-only code leaves the current controls as they are; a Nothing
            ' return would throw on Trim and be reported by the Catch.
            If sReturn.Trim <> "" Then
                SetDropDowns(sReturn)
       
            End If

        Catch ex As Exception
            ' Errors are shown to the user and not rethrown, so a failed move leaves the form open
            ' on whatever record was loaded.
            DisplayMessage(ex.Message)
        Finally
            Me.Cursor = Cursors.Default
            ' Cleared in Finally so an exception during the reload cannot leave the sibling combo
            ' permanently ignored.
            _FormLoading = False

        End Try
    End Sub

    ''' <summary>
    ''' Same flow as tsbPrevious_Click, but asks the main form for the next row.
    ''' </summary>
    Private Sub tsbNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuNext.Click, tsbNext.Click
        If Me.Cursor = System.Windows.Forms.Cursors.WaitCursor Then Exit Sub
        Dim sReturn As String

        Try
            Me.Cursor = Cursors.WaitCursor

            'if we are in add mode, check if the data changed
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_EDIT OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If

            ' Suppresses cboSiblings_SelectedIndexChanged while SetDropDowns changes the combo.
            _FormLoading = True
            sReturn = _mainForm.GoToNextRow(1)
            If sReturn.Trim <> "" Then
                SetDropDowns(sReturn)

            End If

        Catch ex As Exception
            DisplayMessage(ex.Message)
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False

        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the other navigation handlers, but jumps to the last row.
    ''' </summary>
    Private Sub tsbLast_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuLast.Click, tsbLast.Click
        If Me.Cursor = System.Windows.Forms.Cursors.WaitCursor Then Exit Sub
        Dim sReturn As String

        Try
            Me.Cursor = Cursors.WaitCursor

            'if we are in add mode, check if the data changed
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_EDIT OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If

            ' Suppresses cboSiblings_SelectedIndexChanged while SetDropDowns changes the combo.
            _FormLoading = True
            sReturn = _mainForm.GoToLastRow(1)
            If sReturn.Trim <> "" Then
                SetDropDowns(sReturn)

            End If

        Catch ex As Exception
            DisplayMessage(ex.Message)
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Prints the form. Any exception from the printer is swallowed silently; only the cursor is
    ''' restored.
    ''' </summary>
    Private Sub tsbPrintScreen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPrintScreen.Click, tsbPrintScreen.Click
        If Me.Cursor = System.Windows.Forms.Cursors.WaitCursor Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor
            TELTANORFormPrinter.PrintForm(Me, True, True)

        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Jumps to the record chosen in cboSiblings. The handler returns at once while _FormLoading is
    ''' set, so programmatic selections made by SetDropDowns during navigation do nothing here.
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboSiblings.SelectedIndexChanged
        If Me.Cursor = System.Windows.Forms.Cursors.WaitCursor Then Exit Sub

        Try
            ' Checked before the cursor changes, so an ignored event leaves the cursor alone.
            If _FormLoading Then Exit Sub
            Me.Cursor = Cursors.WaitCursor

            'moved this up here, since this control no longer is editable by the user directly
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD Then Exit Sub

            'if we are in add mode, check if the data changed
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_EDIT OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If

            ' Moves the main form to the row whose code matches the selection, then reloads. The
            ' SetDropDowns call re-sets the same value while the wait cursor is showing, so the
            ' guard at the top stops any nested run. A Nothing SelectedValue throws and is
            ' swallowed without a message.
            _mainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString, 0)
            SetDropDowns(cboSiblings.SelectedValue.ToString)

        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Selects holdValue in cboSiblings, clears the grid, then loads the record. The grid is
    ''' blanked before the load so rows from the previous record cannot survive into the new one.
    ''' The return value is always an empty string, and no caller shown reads it.
    ''' </summary>
    Private Function SetDropDowns(ByVal holdValue As String) As String

        cboSiblings.SelectedValue = holdValue
        LoadBlankGrid()
        GetComplicatedMasterFileRecord()

        Return ""
    End Function

#Region "Custom Settings"
    ''' <summary>
    ''' Save settings for the forms and grids
    ''' </summary>
    Private Sub SaveSettings()

        Try
            ' Only the qgrdGlobalSite layout is persisted, under its own name; failures are
            ' ignored so closing the form is never blocked.
            SaveGridSettings(qgrdGlobalSite, True, True, True, "qgrdGlobalSite")
            SaveFormSettings(Me, "")

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Loads the settings for forms and grids
    ''' </summary>
    Private Sub LoadSettings()

        Try
            ' Failures are ignored, so a missing or unreadable settings store does not stop the
            ' form from opening.
            LoadFormSettings(Me, 890, 700, "")


        Catch ex As Exception
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Implementation of _IComplicatedMasterFile.Save
    ''' </summary>
    Private Function Save() As Object Implements _IComplicatedMasterFile.Save
        ' The boxed Boolean result is True only after the server save succeeds. Every failure path
        ' returns False, either after a message here, or after Verify or SaveRecord has presumably
        ' reported its own.
        Dim udtComplexMasterFile As ComplexMasterFileData
        Dim eOption As MFOption
        Dim sErrMsg As String
        Dim Key As String

        Try
            ' With no active mode there is nothing to save, and False is returned without a
            ' message.
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_NONE Then Return False

            sErrMsg = ""
            ' Verify shows its own message and focuses the offending control; sErrMsg is not read
            ' afterwards.
            If Not Verify(sErrMsg) Then
                Return False
            End If


            'check to see if a new record already exists when in ADD mode BEFORE POSTING
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD Then
                If rbGlobalLeaveGroup.Checked = True Then
                    Key = UserDiNo.PadLeft(2, "0") & "0000" & cboLeaveGroups.SelectedValue.ToString
                ElseIf rbGlobalSite.Checked = True Then
                    Key = UserDiNo.PadLeft(2, "0") & cboSites.SelectedValue.ToString
                Else
                    Key = UserDiNo.PadLeft(2, "0") & cboSites.SelectedValue.ToString & cboLeaveGroups.SelectedValue.ToString
                End If

                If DoesRecordExist(Key) Then
                    DisplayMessage("This record already exists")
                    Me.Cursor = Cursors.Default
                    Return False
                End If
            End If

            'marshall data from the form into the server ready format 
            _IntRules = New PERPAY.D_ABT_INT_RULES
            With _IntRules
                'set the values based on if the grid is active or not
                If rbGlobalLeaveGroup.Checked = True Then
                    .DaiDiNo = UserDiNo
                    .DaiDistNo = UserDiNo
                    .DaiDistNo2 = UserDiNo
                    .DaiSiteNo = "0000"
                    .DaiSite = "0000"
                    .DaiSiteNoSrs = "0000"
                    .DaiLeaveGroup = cboLeaveGroups.SelectedValue.ToString
                    .DaiSiteNoExt = "0000"
                    .DaiLoadEmpFlag = IIf(qchkSiteDemo.Checked = True, "Y", "N").ToString
                    .DaiIgnoreMaxFlag = IIf(qchkIgnoreEmp.Checked = True, "Y", "N").ToString
                    .DaiUseMapFlag = IIf(qchkUseMapping.Checked = True, "Y", "N").ToString

                    ' In this branch the mapping grids' enabled state is also updated to follow
                    ' the Use Mapping check box.
                    If qchkUseMapping.Checked = True Then
                        qgrdDays.Enabled = True
                        qgrdGlobalSite.Enabled = True
                    Else
                        qgrdDays.Enabled = False
                        qgrdGlobalSite.Enabled = False
                    End If

                    ' FillMapping writes into _IntRules, so it has to run after the New above.
                    If .DaiUseMapFlag = "Y" Then
                        FillMapping(True)
                    Else
                        FillMapping(False)
                    End If

                ElseIf rbGlobalSite.Checked = True Then
                    .DaiDiNo = UserDiNo
                    .DaiDistNo = UserDiNo
                    .DaiDistNo2 = UserDiNo
                    .DaiSiteNo = cboSites.SelectedValue.ToString
                    .DaiSite = cboSites.SelectedValue.ToString
                    .DaiSiteNoSrs = cboSites.SelectedValue.ToString
                    .DaiLeaveGroup = ""
                    .DaiSiteNoExt = qtxtExtSiteNum.Text
                    .DaiLoadSiteFlag = IIf(qchkSiteDemo.Checked = True, "Y", "N").ToString
                    .DaiLoadEmpFlag = cboGSDownloadEmpDemoData.SelectedValue.ToString
                    .DaiIgnoreMaxFlag = cboGSIgnoreEmpWorkDay.SelectedValue.ToString
                    .DaiUseMapFlag = cboGSUseMappingRules.SelectedValue.ToString

                    If .DaiUseMapFlag = "Y" Then
                        FillMapping(True)
                    Else
                        FillMapping(False)
                    End If
                Else
                    .DaiDiNo = UserDiNo
                    .DaiDistNo = UserDiNo
                    .DaiDistNo2 = UserDiNo
                    .DaiSiteNo = cboSites.SelectedValue.ToString
                    .DaiSite = cboSites.SelectedValue.ToString
                    .DaiSiteNoSrs = cboSites.SelectedValue.ToString
                    .DaiLeaveGroup = cboLeaveGroups.SelectedValue.ToString
                    .DaiSiteNoExt = "0000"
                    .DaiLoadEmpFlag = cboGSDownloadEmpDemoData.SelectedValue.ToString
                    .DaiIgnoreMaxFlag = cboGSIgnoreEmpWorkDay.SelectedValue.ToString
                    .DaiUseMapFlag = cboGSUseMappingRules.SelectedValue.ToString
                    If .DaiUseMapFlag = "Y" Then
                        FillMapping(True)
                    Else
                        FillMapping(False)
                    End If
                End If

            End With

            'update the server
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD Then
                eOption = MFOption.MF_OPTION_ADD
            Else
                eOption = MFOption.MF_OPTION_UPDATE
            End If

            ' The delete flag overrides add or update, but the record has still passed through
            ' Verify and the duplicate check above.
            If _boofromDelete Then eOption = MFOption.MF_OPTION_DELETE

            udtComplexMasterFile = New ComplexMasterFileData

            With udtComplexMasterFile

                ' PadRight only pads to a minimum of four characters with spaces and never
                ' truncates a longer ID; the same holds for PadLeft on district and year.
                .mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, Chr(32))

                .mstrDistrict = UserDiNo.PadLeft(2, "0")
                .mstrFY = UserYear.PadLeft(2, "0")

                ' code leaves out the district, while MFKey prefixes it, giving the same value as
                ' the duplicate-check Key above.
                If rbGlobalLeaveGroup.Checked = True Then
                    .code = "0000" & cboLeaveGroups.SelectedValue.ToString
                    .MFKey = .mstrDistrict & "0000" & cboLeaveGroups.SelectedValue.ToString
                ElseIf rbGlobalSite.Checked = True Then
                    .code = cboSites.SelectedValue.ToString
                    .MFKey = .mstrDistrict & cboSites.SelectedValue.ToString
                Else
                    .code = cboSites.SelectedValue.ToString & cboLeaveGroups.SelectedValue.ToString
                    .MFKey = .mstrDistrict & cboSites.SelectedValue.ToString & cboLeaveGroups.SelectedValue.ToString
                End If

                ' The rules record is serialized in the format the socket proxy reports for the
                ' server.
                .mstrRecordToSave = _IntRules.AsString(_MySocketProxy.ServerDataType)

            End With

            ' SaveRecord receives the chosen option, the master file and this form; on failure,
            ' False is returned with no message from this method.
            If Not udtComplexMasterFile.SaveRecord(eOption, Me.MasterFile, Me) Then
                Me.Cursor = Cursors.Default
                Return False
            End If

            udtComplexMasterFile = Nothing
            ' Add mode is tested before the delete flag, so an add that also had _boofromDelete
            ' set reports "Add complete."
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD Then
                DisplayMessage("Add complete.")
            ElseIf _boofromDelete = True Then
                DisplayMessage("Delete complete.")
            Else
                DisplayMessage("Update complete.")
            End If

            ' Cleared only after a successful save, so the navigation handlers stop prompting
            ' about unsaved changes.
            Dirty = False

            Me.Cursor = Cursors.Default

            Return True

        Catch ex As Exception
            ' Any exception, including a CDbl failure inside FillMapping, ends here: it is shown
            ' to the user and False is returned.
            Me.Cursor = Cursors.Default
            DisplayMessage(ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Copies the two four-row mapping grids into _IntRules. Non-blank qgrdGlobalSite rows fill
    ''' slots 1 to 4 in order, and non-blank qgrdDays rows fill slots 5 to 8. Slot 0 is never used,
    ''' and unfilled slots stay 0. Blank rows are skipped rather than kept in place, so if only grid
    ''' row 2 has values, it lands in slot 1. The result is always an empty string.
    ''' </summary>
    Private Function FillMapping(ByVal booMappingEntered As Boolean) As String

        'ref values
        With _IntRules

            If booMappingEntered Then
                'create temp variables
                Dim arrFromHrs(8) As Double
                Dim arrToHrs(8) As Double
                Dim arrAbsence(8) As Double
                Dim intCounter As Integer = 0
                ' Starting at 4 makes the first non-blank day row land in slot 5; four rows at
                ' most keep it within 8.
                Dim intDayCounter As Integer = 4

                '2. Mapping Rules
                For intRow As Integer = 0 To 3
                    'check to see if something is in the row
                    If qgrdGlobalSite.Item(_GRD_FROM_HOURS, intRow).Value IsNot Nothing AndAlso Trim(qgrdGlobalSite.Item(_GRD_FROM_HOURS, intRow).Value.ToString) <> "" Then
                        'get value for grid
                        intCounter += 1

                        arrFromHrs(intCounter) = CDbl(qgrdGlobalSite.Item(_GRD_FROM_HOURS, intRow).Value.ToString)
                        arrToHrs(intCounter) = CDbl(qgrdGlobalSite.Item(_GRD_TO_HOURS, intRow).Value.ToString)
                        arrAbsence(intCounter) = CDbl(qgrdGlobalSite.Item(_GRD_ABS_HOURS, intRow).Value.ToString)
                    End If


                    'check to see if something is in the row
                    If qgrdDays.Item(_GRD_FROM_HOURS, intRow).Value IsNot Nothing AndAlso Trim(qgrdDays.Item(_GRD_FROM_HOURS, intRow).Value.ToString) <> "" Then
                        'get value for grid
                        intDayCounter += 1

                        arrFromHrs(intDayCounter) = CDbl(qgrdDays.Item(_GRD_FROM_HOURS, intRow).Value.ToString)
                        arrToHrs(intDayCounter) = CDbl(qgrdDays.Item(_GRD_TO_HOURS, intRow).Value.ToString)
                        arrAbsence(intDayCounter) = CDbl(qgrdDays.Item(_GRD_ABS_HOURS, intRow).Value.ToString)
                    End If
                Next

                'fill mapping hours
                .DaiFromHrs11 = arrFromHrs(1)
                .DaiToHrs11 = arrToHrs(1)
                .DaiAbsHrs1 = arrAbsence(1)

                .DaiFromHrs12 = arrFromHrs(2)
                .DaiToHrs12 = arrToHrs(2)
                .DaiAbsHrs2 = arrAbsence(2)

                .DaiFromHrs13 = arrFromHrs(3)
                .DaiToHrs13 = arrToHrs(3)
                .DaiAbsHrs3 = arrAbsence(3)

                .DaiFromHrs14 = arrFromHrs(4)
                .DaiToHrs14 = arrToHrs(4)
                .DaiAbsHrs4 = arrAbsence(4)

                .DaiFromHrs21 = arrFromHrs(5)
                .DaiToHrs21 = arrToHrs(5)
                .DaiAbsDays1 = arrAbsence(5)

                .DaiFromHrs22 = arrFromHrs(6)
                .DaiToHrs22 = arrToHrs(6)
                .DaiAbsDays2 = arrAbsence(6)

                .DaiFromHrs23 = arrFromHrs(7)
                .DaiToHrs23 = arrToHrs(7)
                .DaiAbsDays3 = arrAbsence(7)

                .DaiFromHrs24 = arrFromHrs(8)
                .DaiToHrs24 = arrToHrs(8)
                .DaiAbsDays4 = arrAbsence(8)
            Else
                'Empty hours
                .DaiFromHrs11 = 0
                .DaiToHrs11 = 0
                .DaiAbsHrs1 = 0

                .DaiFromHrs12 = 0
                .DaiToHrs12 = 0
                .DaiAbsHrs2 = 0

                .DaiFromHrs13 = 0
                .DaiToHrs13 = 0
                .DaiAbsHrs3 = 0

                .DaiFromHrs14 = 0
                .DaiToHrs14 = 0
                .DaiAbsHrs4 = 0

                .DaiFromHrs21 = 0
                .DaiToHrs21 = 0
                .DaiAbsDays1 = 0

                .DaiFromHrs22 = 0
                .DaiToHrs22 = 0
                .DaiAbsDays2 = 0

                .DaiFromHrs23 = 0
                .DaiToHrs23 = 0
                .DaiAbsDays3 = 0

                .DaiFromHrs24 = 0
                .DaiToHrs24 = 0
                .DaiAbsDays4 = 0
            End If

        End With

        Return ""

    End Function

    ''' <summary>
    ''' Implements the _IComplicatedMasterfile.Verify Method
    ''' </summary>
    Private Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify

        ' Runs the child controls' validation first so that pending edits are committed before the
        ' values are read; the return value is ignored.
        Me.ValidateChildren()
        Try
            'check the required fields
            If rbGlobalSite.Checked Then
                If cboSites.SelectedValue.ToString = "" Then
                    DisplayMessage("Site Number is required.")
                    cboSites.Focus()
                    Return False
                End If

                If Trim(qtxtExtSiteNum.Text) = "" Then
                    DisplayMessage("External Site Number is required.")
                    qtxtExtSiteNum.Focus()
                    Return False
                End If

                If cboGSDownloadEmpDemoData.SelectedValue.ToString = "" Then
                    DisplayMessage("Download employee demographic data is required.")
                    cboGSDownloadEmpDemoData.Focus()
                    Return False
                End If

                If cboGSIgnoreEmpWorkDay.SelectedValue.ToString = "" Then
                    DisplayMessage("Ignore employee work day is required.")
                    cboGSIgnoreEmpWorkDay.Focus()
                    Return False
                End If

                If cboGSUseMappingRules.SelectedValue.ToString = "" Then
                    DisplayMessage("Use mapping rules table is required.")
                    cboGSUseMappingRules.Focus()
                    Return False
                End If

                If cboGSUseMappingRules.SelectedValue.ToString = "Y" Then
                    'check mapping data
                    If CheckMapping() = False Then
                        Return False
                    End If
                End If
            ElseIf rbGlobalLeaveGroup.Checked Then
                If cboLeaveGroups.SelectedValue.ToString = "" Then
                    DisplayMessage("Leave Group is required.")
                    cboLeaveGroups.Focus()
                    Return False
                End If

                If qchkUseMapping.Checked Then
                    'check mapping data
                    If CheckMapping() = False Then
                        Return False
                    End If
                End If
            Else
                If cboSites.SelectedValue.ToString = "" Then
                    DisplayMessage("Site Number is required.")
                    cboSites.Focus()
                    Return False
                End If
                If cboLeaveGroups.SelectedValue.ToString = "" Then
                    DisplayMessage("Leave Group is required.")
                    cboLeaveGroups.Focus()
                    Return False
                End If

                If cboGSDownloadEmpDemoData.SelectedValue.ToString = "" Then
                    DisplayMessage("Download employee demographic data is required.")
                    cboGSDownloadEmpDemoData.Focus()
                    Return False
                End If

                If cboGSIgnoreEmpWorkDay.SelectedValue.ToString = "" Then
                    DisplayMessage("Ignore employee work day is required.")
                    cboGSIgnoreEmpWorkDay.Focus()
                    Return False
                End If

                If cboGSUseMappingRules.SelectedValue.ToString = "" Then
                    DisplayMessage("Use mapping rules table is required.")
                    cboGSUseMappingRules.Focus()
                    Return False
                End If

                If cboGSUseMappingRules.SelectedValue.ToString = "Y" Then
                    'check mapping data
                    If CheckMapping() = False Then
                        Return False
                    End If
                End If
            End If


        Catch ex As Exception
            Return False

        End Try

        'by default, all data is OK
        Return True

    End Function

End Class
