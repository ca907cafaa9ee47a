' Saves and verifies the form's record through the _IComplicatedMasterFile interface, and also
' provides helpers that clear the screen, enable or disable controls by form mode, and set up the
' status strip. Save refuses to run in modeless mode and then calls Verify. In add mode it also
' rejects a code already in _Siblings and starts a fresh _JobCode with sized requirement arrays.
' It then copies the form's text boxes, combo boxes and check boxes into _JobCode, picks add,
' update or delete, and passes the serialized record under a padded district-plus-code key to
' ComplexMasterFileData.SaveRecord. Mode, Dirty, _SSManager and _JobCode are shared by these
' members, and SetUpStatusStrips must create _SSManager before SetFormMode can show the mode text.
Imports TELTANORSystem.GlobalRoutines
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Databases
Imports TELTANORSystem.ConstantsAndStructures

Partial Public Class frmJCMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "IComplicatedMasterFile"

    ''' <summary>
    ''' Declared As Object but every path returns a boxed Boolean: True only after SaveRecord
    ''' succeeds, and False on any refusal, validation failure or exception.
    ''' </summary>
    Private Function IComplicatedMasterFileSave() As Object Implements _IComplicatedMasterFile.Save
        Try
            ' A modeless form is read-only, so it never writes and returns before any validation.
            If Me.Mode = DATA_FORM_MODE.MODELESS_MODE Then
                Return False
            End If
            Dim eOption As MFOption

            Dim msg As String = ""
            ' Verify shows its own status message and moves focus, so Save just stops here; msg is
            ' not read afterwards.
            If IComplicatedMasterFileVerify(msg) = False Then
                Return False
            End If

            Dim drow As DataRow()
            If Me.Mode = DATA_FORM_MODE.ADD_MODE Then
                ' Duplicate check for new records only: a row in _Siblings whose Key equals the
                ' trimmed code blocks the add. In update mode the code box is disabled (see
                ' EnableDisableFields), so the key cannot change.
                drow = _Siblings.Select("Key = '" + Trim(txtCode.Text) + "'")
                If Not drow Is Nothing Then
                    If drow.Length > 0 Then
                        DisplayStatusMessage(txtCode.Text & " already exists")
                        txtCode.Focus()
                        Return False
                    End If
                End If

                ' A new record is built only in add mode; in update mode the existing _JobCode is
                ' reused, so any field not assigned below keeps its loaded value.
                _JobCode = New PERPAY.M_JOB_CODE
                With _JobCode
                    ' ReDim sets the upper bound, so ReDim .ReqCr(3) gives four slots (0 to 3) and
                    ' the six-slot groups get seven. The code below fills indices 0 to 2 (or 0 to
                    ' 5), leaving the last slot at its default.
                    ReDim .ReqCr(3)
                    ReDim .ReqCredential(3)
                    ReDim .ReqDt(3)
                    ReDim .ReqDegree(3)
                    ReDim .ReqProgGrad(3)
                    ReDim .ReqSu(6)
                    ReDim .ReqSubject(6)
                    ReDim .ReqSk(3)
                    ReDim .ReqSkill(3)
                    ReDim .ReqTs(6)
                    ReDim .ReqTest(6)
                    ReDim .ReqEx(3)
                    ReDim .ReqExperience(3)
                    ReDim .ReqExpYears(3)
                    ReDim .ReqPg(3)
                    ReDim .ReqTestScore(6)
                    ' These three strings start empty on a new record and are not set from the
                    ' form here.
                    .AuditId = ""
                    .ReqRf = ""
                    .ReqRfu = ""
                End With
            End If

            With _JobCode
                ' Every save stamps the record with the current user's district, in update mode as
                ' well as add.
                .Dist = UserDiNo()
                ' A non-numeric code makes CInt throw. The Catch at the end shows the error and
                ' returns False.
                .Code = CInt(txtCode.Text)
                .NameAbbr = qtxtAbbr.Text
                .Name = txtName.Text
                .Eeo1 = qtxtEEO1.Text
                .Eeo2 = qtxtEEO2.Text
                ' Verify has already rejected an empty job category, and a value that CInt cannot
                ' convert throws into the Catch below.
                .Category = CInt(cmbJobCat.SelectedValue)

                ' Each check box becomes a one-letter flag in the matching slot: "R" when checked,
                ' "O" otherwise. The same pattern repeats for the ReqDt, ReqSu, ReqSk, ReqTs and
                ' ReqEx groups.
                .ReqCr(0) = CType(IIf(qchkCredRequired1.Checked = True, "R", "O"), String)
                .ReqCr(1) = CType(IIf(qchkCredRequired2.Checked = True, "R", "O"), String)
                .ReqCr(2) = CType(IIf(qchkCredRequired3.Checked = True, "R", "O"), String)

                ' A combo with nothing selected stores an empty string rather than Nothing, so
                ' every slot of the string arrays holds text.
                If qcmbCodeCred1.SelectedValue Is Nothing Then
                    .ReqCredential(0) = ""
                Else
                    .ReqCredential(0) = qcmbCodeCred1.SelectedValue.ToString
                End If
                If qcmbCodeCred2.SelectedValue Is Nothing Then
                    .ReqCredential(1) = ""
                Else
                    .ReqCredential(1) = qcmbCodeCred2.SelectedValue.ToString
                End If
                If qcmbCodeCred3.SelectedValue Is Nothing Then
                    .ReqCredential(2) = ""
                Else
                    .ReqCredential(2) = qcmbCodeCred3.SelectedValue.ToString
                End If

                .ReqDt(0) = CType(IIf(qchkEduRequired1.Checked = True, "R", "O"), String)
                .ReqDt(1) = CType(IIf(qchkEduRequired2.Checked = True, "R", "O"), String)
                .ReqDt(2) = CType(IIf(qchkEduRequired3.Checked = True, "R", "O"), String)

                If qcmbEduDegree1.SelectedValue Is Nothing Then
                    .ReqDegree(0) = ""
                Else
                    .ReqDegree(0) = qcmbEduDegree1.SelectedValue.ToString
                End If
                If qcmbEduDegree2.SelectedValue Is Nothing Then
                    .ReqDegree(1) = ""
                Else
                    .ReqDegree(1) = qcmbEduDegree2.SelectedValue.ToString
                End If
                If qcmbEduDegree3.SelectedValue Is Nothing Then
                    .ReqDegree(2) = ""
                Else
                    .ReqDegree(2) = qcmbEduDegree3.SelectedValue.ToString
                End If

                ' Numeric slots need both a selection and a numeric value; otherwise they store 0.
                ' For example "7" stores 7, no selection stores 0, and "12.5" stores 12 because
                ' CInt rounds halves to the even number.
                If Not qcmbEduProgram1.SelectedValue Is Nothing AndAlso IsNumeric(qcmbEduProgram1.SelectedValue.ToString) Then
                    .ReqProgGrad(0) = CInt(qcmbEduProgram1.SelectedValue.ToString)
                Else
                    .ReqProgGrad(0) = 0
                End If
                If Not qcmbEduProgram2.SelectedValue Is Nothing AndAlso IsNumeric(qcmbEduProgram2.SelectedValue.ToString) Then
                    .ReqProgGrad(1) = CInt(qcmbEduProgram2.SelectedValue.ToString)
                Else
                    .ReqProgGrad(1) = 0
                End If
                If Not qcmbEduProgram3.SelectedValue Is Nothing AndAlso IsNumeric(qcmbEduProgram3.SelectedValue.ToString) Then
                    .ReqProgGrad(2) = CInt(qcmbEduProgram3.SelectedValue.ToString)
                Else
                    .ReqProgGrad(2) = 0
                End If

                ' Subjects and tests have six slots, where credentials, degrees, skills and
                ' experience have three.
                .ReqSu(0) = CType(IIf(qchkSubRequired1.Checked = True, "R", "O"), String)
                .ReqSu(1) = CType(IIf(qchkSubRequired2.Checked = True, "R", "O"), String)
                .ReqSu(2) = CType(IIf(qchkSubRequired3.Checked = True, "R", "O"), String)
                .ReqSu(3) = CType(IIf(qchkSubRequired4.Checked = True, "R", "O"), String)
                .ReqSu(4) = CType(IIf(qchkSubRequired5.Checked = True, "R", "O"), String)
                .ReqSu(5) = CType(IIf(qchkSubRequired6.Checked = True, "R", "O"), String)

                ' Same guard as the program combos: a missing or non-numeric subject value is
                ' saved as 0, so it cannot throw here.
                If Not qcmbCodeSub1.SelectedValue Is Nothing AndAlso IsNumeric(qcmbCodeSub1.SelectedValue.ToString) Then
                    .ReqSubject(0) = CInt(qcmbCodeSub1.SelectedValue.ToString)
                Else
                    .ReqSubject(0) = 0
                End If
                If Not qcmbCodeSub2.SelectedValue Is Nothing AndAlso IsNumeric(qcmbCodeSub2.SelectedValue.ToString) Then
                    .ReqSubject(1) = CInt(qcmbCodeSub2.SelectedValue.ToString)
                Else
                    .ReqSubject(1) = 0
                End If
                If Not qcmbCodeSub3.SelectedValue Is Nothing AndAlso IsNumeric(qcmbCodeSub3.SelectedValue.ToString) Then
                    .ReqSubject(2) = CInt(qcmbCodeSub3.SelectedValue.ToString)
                Else
                    .ReqSubject(2) = 0
                End If
                If Not qcmbCodeSub4.SelectedValue Is Nothing AndAlso IsNumeric(qcmbCodeSub4.SelectedValue.ToString) Then
                    .ReqSubject(3) = CInt(qcmbCodeSub4.SelectedValue.ToString)
                Else
                    .ReqSubject(3) = 0
                End If
                If Not qcmbCodeSub5.SelectedValue Is Nothing AndAlso IsNumeric(qcmbCodeSub5.SelectedValue.ToString) Then
                    .ReqSubject(4) = CInt(qcmbCodeSub5.SelectedValue.ToString)
                Else
                    .ReqSubject(4) = 0
                End If
                If Not qcmbCodeSub6.SelectedValue Is Nothing AndAlso IsNumeric(qcmbCodeSub6.SelectedValue.ToString) Then
                    .ReqSubject(5) = CInt(qcmbCodeSub6.SelectedValue.ToString)
                Else
                    .ReqSubject(5) = 0
                End If

                .ReqSk(0) = CType(IIf(qchkSKillRequired1.Checked = True, "R", "O"), String)
                .ReqSk(1) = CType(IIf(qchkSKillRequired2.Checked = True, "R", "O"), String)
                .ReqSk(2) = CType(IIf(qchkSKillRequired3.Checked = True, "R", "O"), String)

                If qcmbCodeSkill1.SelectedValue Is Nothing Then
                    .ReqSkill(0) = ""
                Else
                    .ReqSkill(0) = qcmbCodeSkill1.SelectedValue.ToString
                End If
                If qcmbCodeSkill2.SelectedValue Is Nothing Then
                    .ReqSkill(1) = ""
                Else
                    .ReqSkill(1) = qcmbCodeSkill2.SelectedValue.ToString
                End If
                If qcmbCodeSkill3.SelectedValue Is Nothing Then
                    .ReqSkill(2) = ""
                Else
                    .ReqSkill(2) = qcmbCodeSkill3.SelectedValue.ToString
                End If

                .ReqTs(0) = CType(IIf(qchkTIRequired1.Checked = True, "R", "O"), String)
                .ReqTs(1) = CType(IIf(qchkTIRequired2.Checked = True, "R", "O"), String)
                .ReqTs(2) = CType(IIf(qchkTIRequired3.Checked = True, "R", "O"), String)
                .ReqTs(3) = CType(IIf(qchkTIRequired4.Checked = True, "R", "O"), String)
                .ReqTs(4) = CType(IIf(qchkTIRequired5.Checked = True, "R", "O"), String)
                .ReqTs(5) = CType(IIf(qchkTIRequired6.Checked = True, "R", "O"), String)

                ' Test codes are kept as strings, unlike subjects, so any selected value is stored
                ' as its text.
                If qcmbCodeTI1.SelectedValue Is Nothing Then
                    .ReqTest(0) = ""
                Else
                    .ReqTest(0) = qcmbCodeTI1.SelectedValue.ToString
                End If
                If qcmbCodeTI2.SelectedValue Is Nothing Then
                    .ReqTest(1) = ""
                Else
                    .ReqTest(1) = qcmbCodeTI2.SelectedValue.ToString
                End If
                If qcmbCodeTI3.SelectedValue Is Nothing Then
                    .ReqTest(2) = ""
                Else
                    .ReqTest(2) = qcmbCodeTI3.SelectedValue.ToString
                End If
                If qcmbCodeTI4.SelectedValue Is Nothing Then
                    .ReqTest(3) = ""
                Else
                    .ReqTest(3) = qcmbCodeTI4.SelectedValue.ToString
                End If
                If qcmbCodeTI5.SelectedValue Is Nothing Then
                    .ReqTest(4) = ""
                Else
                    .ReqTest(4) = qcmbCodeTI5.SelectedValue.ToString
                End If
                If qcmbCodeTI6.SelectedValue Is Nothing Then
                    .ReqTest(5) = ""
                Else
                    .ReqTest(5) = qcmbCodeTI6.SelectedValue.ToString
                End If

                .ReqEx(0) = CType(IIf(qchkExpRequired1.Checked = True, "R", "O"), String)
                .ReqEx(1) = CType(IIf(qchkExpRequired2.Checked = True, "R", "O"), String)
                .ReqEx(2) = CType(IIf(qchkExpRequired3.Checked = True, "R", "O"), String)

                If qcmbCodeExp1.SelectedValue Is Nothing Then
                    .ReqExperience(0) = ""
                Else
                    .ReqExperience(0) = qcmbCodeExp1.SelectedValue.ToString
                End If
                If qcmbCodeExp2.SelectedValue Is Nothing Then
                    .ReqExperience(1) = ""
                Else
                    .ReqExperience(1) = qcmbCodeExp2.SelectedValue.ToString
                End If
                If qcmbCodeExp3.SelectedValue Is Nothing Then
                    .ReqExperience(2) = ""
                Else
                    .ReqExperience(2) = qcmbCodeExp3.SelectedValue.ToString
                End If

                ' Years come from free-text boxes, so IsNumeric guards CInt: "3" gives 3, "" or
                ' "abc" gives 0, and "2.5" gives 2 by the same rounding rule.
                If IsNumeric(qtxtYears1.Text) Then
                    .ReqExpYears(0) = CInt(qtxtYears1.Text)
                Else
                    .ReqExpYears(0) = 0
                End If
                If IsNumeric(qtxtYears2.Text) Then
                    .ReqExpYears(1) = CInt(qtxtYears2.Text)
                Else
                    .ReqExpYears(1) = 0
                End If
                If IsNumeric(qtxtYears3.Text) Then
                    .ReqExpYears(2) = CInt(qtxtYears3.Text)
                Else
                    .ReqExpYears(2) = 0
                End If
            End With

            ' The option follows Mode first, and the delete flag then overrides it, so a delete
            ' request always sends MF_OPTION_DELETE whatever the mode.
            If Me.Mode = DATA_FORM_MODE.ADD_MODE Then
                eOption = MFOption.MF_OPTION_ADD
            Else
                eOption = MFOption.MF_OPTION_UPDATE
            End If
            If _boofromDelete Then
                eOption = MFOption.MF_OPTION_DELETE
            End If

            With New ComplexMasterFileData
                ' Key parts are padded to fixed widths. With hypothetical values, district "5"
                ' becomes "05", code "123" becomes "000123", so MFKey is "05000123", and a
                ' two-character security ID gains two trailing spaces.
                .mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " "c)
                .mstrDistrict = UserDiNo.PadLeft(2, "0")
                .mstrFY = UserYear.PadLeft(2, "0")
                .code = Trim(txtCode.Text).PadLeft(6, "0")
                .MFKey = .mstrDistrict + .code
                ' The record is serialized in the format the socket proxy's server reports, so it
                ' must be built after _JobCode is fully filled above.
                .mstrRecordToSave = _JobCode.AsString(_MySocketProxy.ServerDataType)
                ' A False from SaveRecord returns at once, leaving Dirty set and showing no
                ' completion message.
                If .SaveRecord(eOption, MasterFile, Me) = False Then
                    Return False
                End If
            End With

            ' The message is chosen by Mode before the delete flag, so it can differ from the
            ' option that was sent.
            If Me.Mode = DATA_FORM_MODE.ADD_MODE Then
                DisplayStatusMessage("Add complete.")
            ElseIf _boofromDelete Then
                DisplayStatusMessage("Delete complete.")
            Else
                DisplayStatusMessage("Update complete.")
            End If

            ' Dirty is cleared only after a successful write, so a failed save keeps the
            ' unsaved-changes state.
            Dirty = False
            Return True
        Catch ex As Exception
            ' Any exception, including a non-numeric code or category, is shown as a status
            ' message and reported as a failed save.
            DisplayStatusMessage(ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The checks run in order (code, name, job category) and stop at the first failure, which gets
    ''' a status message and focus.
    ''' </summary>
    Private Function IComplicatedMasterFileVerify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify

        Try
            If txtCode.Text.Length = 0 Then
                DisplayStatusMessage("Code is required")
                txtCode.Focus()
                Return False
            End If
            If txtName.Text.Length = 0 Then
                DisplayStatusMessage("Name is required")
                txtName.Focus()
                Return False
            End If
            ' If no category is selected, SelectedValue is Nothing and ToString throws; the Catch
            ' then returns False with no status message.
            If cmbJobCat.SelectedValue.ToString = "" Then
                DisplayStatusMessage("Job Category is required")
                cmbJobCat.Focus()
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Resets input controls to blank values, keeping the fiscal-year box txtFY. Only direct
    ''' children in Me.Controls are visited, and any error is swallowed.
    ''' </summary>
    Private Sub ClearScreen()
        Try
            For Each ctl As Control In Me.Controls
                ' TypeName returns the runtime class name without its namespace, so the cases
                ' match on bare class names.
                Select Case TypeName(ctl)
                    Case "TELTANORTextBox"
                        If ctl.Name = "txtFY" Then
                        Else
                            ctl.Text = ""
                        End If
                    Case "TELTANORComboBox"
                        With CType(ctl, TELTANORSystem.GUI.Controls.TELTANORComboBox)
                            Try
                                ' Tries blank values in turn ("", then " ", then "0"), stopping
                                ' once one is accepted, since a combo only takes a value present
                                ' in its list. Each failed attempt is swallowed.
                                .SelectedValue = ""
                            Catch ex As Exception
                            End Try
                            If .SelectedValue Is Nothing Then
                                Try
                                    .SelectedValue = " "
                                Catch ex As Exception
                                End Try
                            End If
                            If .SelectedValue Is Nothing Then
                                Try
                                    .SelectedValue = "0"
                                Catch ex As Exception
                                End Try
                            End If
                        End With
                    Case "TELTANORCheckBox"
                        ' Check boxes are unchecked, which the next save turns into "O" flags.
                        CType(ctl, TELTANORSystem.GUI.Controls.TELTANORCheckBox).Checked = False
                End Select
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Each mode sets only the items named in its case, so anything else keeps the state left by an
    ''' earlier call.
    ''' </summary>
    Private Sub EnableDisableFields()

        Try
            Select Case Me.Mode
                Case DATA_FORM_MODE.ADD_MODE
                    ' Add mode hides the audit label and disables navigation and delete, but makes
                    ' the code box editable for the new key.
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
                    mnuClear.Enabled = True
                    tsbClear.Enabled = True
                    txtCode.Enabled = True
                Case DATA_FORM_MODE.BROWSE_MODE
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    ' Navigation depends on the parent form's row position. If ParentForm is not a
                    ' frmMain, the cast throws and the Catch skips the rest of the settings.
                    mnuFirst.Enabled = Not CType(ParentForm, frmMain).OnFirstRow
                    tsbFirst.Enabled = Not CType(ParentForm, frmMain).OnFirstRow
                    mnuPrevious.Enabled = Not CType(ParentForm, frmMain).OnFirstRow
                    tsbPrevious.Enabled = Not CType(ParentForm, frmMain).OnFirstRow
                    mnuNext.Enabled = Not CType(ParentForm, frmMain).OnLastRow
                    tsbNext.Enabled = Not CType(ParentForm, frmMain).OnLastRow
                    mnuLast.Enabled = Not CType(ParentForm, frmMain).OnLastRow
                    tsbLast.Enabled = Not CType(ParentForm, frmMain).OnLastRow

                    ' In browse mode the key code cannot be edited, which keeps the update key
                    ' equal to the loaded record.
                    txtCode.Enabled = False
                Case DATA_FORM_MODE.MODELESS_MODE
                    ' Modeless mode turns off every editing command to match Save's refusal in
                    ' this mode.
                    mnuSave.Enabled = False
                    tsbSave.Enabled = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = Not CType(ParentForm, frmMain).OnFirstRow
                    tsbFirst.Enabled = Not CType(ParentForm, frmMain).OnFirstRow
                    mnuPrevious.Enabled = Not CType(ParentForm, frmMain).OnFirstRow
                    tsbPrevious.Enabled = Not CType(ParentForm, frmMain).OnFirstRow
                    mnuNext.Enabled = Not CType(ParentForm, frmMain).OnLastRow
                    tsbNext.Enabled = Not CType(ParentForm, frmMain).OnLastRow
                    mnuLast.Enabled = Not CType(ParentForm, frmMain).OnLastRow
                    tsbLast.Enabled = Not CType(ParentForm, frmMain).OnLastRow

                    ' Disables every direct child control except tool and menu strips, so
                    ' navigation stays usable while the data fields are locked.
                    For Each c As Control In Me.Controls
                        If TypeOf c Is ToolStrip Then Continue For
                        If TypeOf c Is MenuStrip Then Continue For
                        c.Enabled = False
                    Next
            End Select
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Shows the mode name in the status strip and, for modeless mode, drops the dirty flag because
    ''' nothing can be saved.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        Try
            ' If _SSManager or its panel is not ready, the error is ignored so the Dirty reset
            ' below still runs.
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception
        End Try
        If datamode = DATA_FORM_MODE.MODELESS_MODE Then
            Dirty = False
        End If
    End Sub
    Private Sub SetUpStatusStrips()
        ' Must run before SetFormMode, which writes the mode text into a panel of this manager.
        _SSManager = New TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, False,
                                     True, True, True, True,
                                     True,
                                     TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.NUMERIC_MODE,
                                     Me.Mode)
        ' Puts the status strip in front of the other docked controls on the form.
        ssStatus.BringToFront()
        ' The caption combines the user's district number with the current district record's name.
        CoreRoutines.SetupFormCaption(Me, _MyTitle, TELTANORClass.UserDiNo + " - " + CurrentDistRecord.Name, "TELTANOR/OASIS")
    End Sub
#End Region

End Class
