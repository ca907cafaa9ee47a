' Handles the toolbar and menu commands of a master-file maintenance form: save, delete, clear,
' exit, print, record navigation and sibling selection, plus the validation and save logic behind
' them. Each handler treats the wait cursor as a busy flag, refusing to run while it shows, and
' puts the default cursor back in Finally. Navigation and the siblings combo move the main form's
' current row, then call SetDropDowns to reload the record, with _FormLoading suppressing the
' combo's own change event meanwhile. Save runs Verify (skipped on delete), packs the controls
' into _VolDed and a record string, and passes it to ComplexMasterFileData.SaveRecord with an add,
' update or delete option. EnableDisableFields sets which controls and commands are usable in each
' DATA_FORM_MODE.
#Region " Imports "

Imports TELTANORSystem.DataTypes
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.PERPAY
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GlobalServerCalls
Imports TELTANORSystem.DataAccess
Imports TELTANORSystem.GUI.Controls


#End Region

Partial Public Class frmVDMF
    Inherits System.Windows.Forms.Form

    Implements _IComplicatedMasterFile
#Region " Form Data and Structures "

    ''' <summary>
    ''' Saves the current record from either the toolbar button or the menu item; any exception is
    ''' swallowed here, though Save catches and reports its own errors.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click, _
                                                                                        mnuSave.Click
        ' The wait cursor doubles as a re-entrancy guard: while any handler in this form is busy,
        ' further clicks are ignored.
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try

            Me.Cursor = Cursors.WaitCursor
            ' In NONE_MODE there is no record being added or edited, so nothing is saved; the
            ' status message is cleared first so only Save's result is shown.
            If Me.Mode <> DATA_FORM_MODE.NONE_MODE Then
                Me._IComplicatedMasterFile_DisplayMessage("")
                Me.Save()
            End If

        Catch ex As Exception

        Finally
            ' Runs even after an early exit or exception, so the busy flag is always released.
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Closing may run form-closing logic elsewhere; the cursor is reset in Finally in case the
    ''' form stays open.
    ''' </summary>
    Private Sub tsbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExit.Click, _
                                                                                         mnuExit.Click
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.Close()


        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Wipes the entry fields through ClearScreen; EnableDisableFields enables this command only in
    ''' ADD_MODE.
    ''' </summary>
    Private Sub tsbClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClear.Click, _
                                                                                         mnuClear.Click
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.ClearScreen()


        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Deletes the displayed record by running Save with the delete flag set, so the same
    ''' key-building and server call serve add, update and delete.
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, _
                                                                                         mnuDelete.Click
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            ' The question comes before the cursor changes, so Cancel leaves the form untouched
            ' and the guard is never set.
            If MessageBox.Show("Are you sure you want to delete this record?", TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            ' Save reads this flag to skip Verify and to choose MF_OPTION_DELETE; Save catches its
            ' own exceptions, so the flag is reset on the next line even when the delete fails.
            Me._boofromDelete = True
            Me.Save()
            Me._boofromDelete = False


        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Moves to the first row of the main form's list and loads that record; the three sibling
    ''' handlers below follow the same steps with a different GoTo call.
    ''' </summary>
    Private Sub tsbFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFirst.Click, _
                                                                                          mnuFirst.Click
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor

            ' Unsaved changes are only possible while adding or editing; answering No keeps the
            ' user on the current record, and Finally still restores the cursor.
            If Me.Mode = DATA_FORM_MODE.EDIT_MODE OrElse Me.Mode = DATA_FORM_MODE.ADD_MODE Then
                If Me.Dirty = True Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, Me._MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If


            ' Set before moving, because SetDropDowns assigns cboSiblings.SelectedValue, and the
            ' combo's change handler must not treat that as a user selection.
            Me._FormLoading = True
            ' The main form owns the row position and returns the new record's code; a blank
            ' result means no move happened, so the screen is left as it was.
            Dim NewID As String = EntryPoint._mainForm.GoToFirstRow(0)

            If NewID.Trim <> "" Then
                Me.SetDropDowns(NewID)
            End If
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
            ' Cleared only after SetDropDowns has finished loading the record.
            Me._FormLoading = False

        End Try
    End Sub

    ''' <summary>
    ''' Same flow as tsbFirst_Click, stepping one row back through the main form.
    ''' </summary>
    Private Sub tsbPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrevious.Click, _
                                                                                         mnuPrevious.Click
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor

            If Me.Mode = DATA_FORM_MODE.EDIT_MODE OrElse Me.Mode = DATA_FORM_MODE.ADD_MODE Then
                If Me.Dirty = True Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, Me._MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If


            Me._FormLoading = True
            Dim NewID As String = EntryPoint._mainForm.GoToPreviousRow(0)
            If NewID.Trim <> "" Then
                Me.SetDropDowns(NewID)
            End If
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
            Me._FormLoading = False

        End Try

    End Sub

    ''' <summary>
    ''' Same flow as tsbFirst_Click, stepping one row forward through the main form.
    ''' </summary>
    Private Sub tsbNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNext.Click,
                                                                                     mnuNext.Click
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor

            If Me.Mode = DATA_FORM_MODE.EDIT_MODE OrElse Me.Mode = DATA_FORM_MODE.ADD_MODE Then
                If Me.Dirty = True Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, Me._MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If

            Me._FormLoading = True
            Dim NewID As String = EntryPoint._mainForm.GoToNextRow(0)

            If NewID.Trim <> "" Then
                Me.SetDropDowns(NewID)
            End If
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
            Me._FormLoading = False

        End Try

    End Sub

    ''' <summary>
    ''' Same flow as tsbFirst_Click, jumping to the final row of the main form's list.
    ''' </summary>
    Private Sub tsbLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLast.Click,
                                                                                      mnuLast.Click
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor

            If Me.Mode = DATA_FORM_MODE.EDIT_MODE OrElse Me.Mode = DATA_FORM_MODE.ADD_MODE Then
                If Me.Dirty = True Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, Me._MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If

            Me._FormLoading = True
            Dim NewID As String = EntryPoint._mainForm.GoToLastRow(0)

            If NewID.Trim <> "" Then
                Me.SetDropDowns(NewID)
            End If
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
            Me._FormLoading = False

        End Try

    End Sub

    ''' <summary>
    ''' Sends an image of this form to the printer through TELTANORFormPrinter; the two True
    ''' arguments are passed as given.
    ''' </summary>
    Private Sub tsbPrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrintScreen.Click,
                                                                                       mnuPrintScreen.Click
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor

            TELTANORFormPrinter.PrintForm(Me, True, True)


        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub
    ''' <summary>
    ''' Lets the user jump straight to another record by picking its code in cboSiblings.
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSiblings.SelectedIndexChanged
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If
        Try
            ' Ignores changes made by code during navigation or loading, when _FormLoading is
            ' True.
            If Me._FormLoading = True Then
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            ' While a new record is being entered, picking a sibling does nothing, so the typed
            ' data is never replaced.
            If Me.Mode = DATA_FORM_MODE.ADD_MODE Then
                Exit Sub
            End If
            If Me.Mode = DATA_FORM_MODE.EDIT_MODE OrElse Me.Mode = DATA_FORM_MODE.ADD_MODE Then
                If Me.Dirty = True Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, Me._MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If

            ' The main form's row is moved first, so later First/Previous/Next/Last clicks and the
            ' row-position checks in EnableDisableFields start from the chosen record. If nothing
            ' is selected, SelectedValue is Nothing, ToString throws, and the exception is
            ' swallowed.
            EntryPoint._mainForm.GoToRowForCode(Me.cboSiblings.SelectedValue.ToString(), 0)
            ' The cursor is already WaitCursor here, so any change event raised by SetDropDowns
            ' re-assigning the combo exits at the guard.
            Me.SetDropDowns(Me.cboSiblings.SelectedValue.ToString())
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default

        End Try


    End Sub
    ''' <summary>
    ''' Selects holdValue in cboSiblings and then reloads the record through
    ''' GetComplicatedMasterFileRecord. The return value is always an empty string, and callers
    ''' ignore it.
    ''' </summary>
    Private Function SetDropDowns(ByVal holdValue As String) As String

        Me.cboSiblings.SelectedValue = holdValue

        Me.GetComplicatedMasterFileRecord()

        Return ""
    End Function
    ''' <summary>
    ''' Stores this form's layout through SaveCustomSettings; any failure is ignored so it can never
    ''' block the form.
    ''' </summary>
    Private Sub SaveSettings()
        Try
            SaveCustomSettings.SaveFormSettings(Me, "")
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Restores the saved layout, passing 750 and 421 along to LoadFormSettings; failures are
    ''' ignored.
    ''' </summary>
    Private Sub LoadSettings()
        Try
            SaveCustomSettings.LoadFormSettings(Me, 750, 421, "")
        Catch ex As Exception
        End Try

    End Sub


#End Region
#Region " Local Database Actions "

    ''' <summary>
    ''' Returns a boxed Boolean: True after a successful add, update or delete, otherwise False,
    ''' with the reason shown through DisplayMessage. Callers read _boofromDelete and Mode to decide
    ''' which operation runs.
    ''' </summary>
    Private Function Save() As Object Implements _IComplicatedMasterFile.Save
        Try
            If Me.Mode = DATA_FORM_MODE.NONE_MODE Then
                Return False
            End If

            Dim strRecord As String
            Dim saveOption As GlobalServerCalls.MFOption

            ' A delete sends the record as it stands on screen, so field validation is not
            ' applied.
            If _boofromDelete = False Then
                Dim msg As String = ""
                If Me.Verify(msg) = False Then
                    Return False
                End If
            End If

            If Mode = DATA_FORM_MODE.ADD_MODE Then
                ' Codes are stored zero-padded to four characters, so "7" is checked as "0007" and
                ' cannot duplicate an existing "0007".
                Dim myID As String = txtCode.Text.PadLeft(4, "0"c)
                If Me.DoesRecordExist(myID) = True Then
                    _IComplicatedMasterFile_DisplayMessage("This record already exists")
                    ' Save resets the cursor itself on every exit path, in addition to the
                    ' caller's Finally.
                    Me.Cursor = Cursors.Default
                    Return False
                End If
            End If
            ' If a combo has no selection, SelectedValue.ToString throws, and Save shows the error
            ' and returns False.
            With _VolDed
                .Group = cmbBenefitMappyingGroup.SelectedValue.ToString
                .Ident = cmbVLDOverrideRule.SelectedValue.ToString
                .Kind = cmbClass.SelectedValue.ToString
                .Name = qtxtName.Text
                .NameAbbr = qtxtAbbr.Text
                ' Same padding as the duplicate check and the record key below, so all three
                ' agree.
                .No = txtCode.Text.PadLeft(4, "0"c)
                .PayAddr1 = qtxtAddress1.Text
                .PayAddr2 = qtxtAddress2.Text
                .PayAddr3 = qtxtAddress3.Text
                .PayCity = txtCityMail.Text
                .PaymentCycle = cmbPaymentCycle.SelectedValue.ToString
                .PaymentVdNo = cmbOtherVolDed.SelectedValue.ToString
                .PayName = qtxtPayeeName.Text
                .PayState = cmbStateMail.SelectedValue.ToString
                .PayZip = txtZIPMail.Text
            End With
            ' The default subjectivity is kept outside _VolDed and sent as the tail of the record
            ' string.
            _GlobalSubj = cmbDefSubjectivity.SelectedValue.ToString


            strRecord = ""

            ' The server's data type is passed in so AsString can lay the record out the way that
            ' server expects; the subjectivity value is appended directly after it.
            strRecord &= _VolDed.AsString(EntryPoint._MySocketProxy.ServerDataType) & _GlobalSubj


            If Me.Mode = DATA_FORM_MODE.ADD_MODE Then
                saveOption = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                saveOption = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If
            ' Delete overrides the add/update choice made from Mode.
            If Me._boofromDelete = True Then
                saveOption = GlobalServerCalls.MFOption.MF_OPTION_DELETE
            End If

            Dim c As New ComplexMasterFileData
            ' The key fields are fixed width: the security ID is space-padded on the right to 4,
            ' and district and fiscal year are zero-padded on the left to 2, so district "5"
            ' becomes "05".
            c.mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " "c)
            c.mstrDistrict = (TELTANORClass.UserDiNo.PadLeft(2, "0"c))
            c.mstrFY = (TELTANORClass.UserYear.PadLeft(2, "0"c))

            c.code = txtCode.Text.PadLeft(4, "0"c)
            c.MFKey = txtCode.Text.PadLeft(4, "0"c)

            c.mstrRecordToSave = strRecord
            ' On failure no message is shown here and Dirty stays True, so the form still counts
            ' as changed.
            If c.SaveRecord(saveOption, MasterFile, Me) = False Then
                Me.Cursor = Cursors.Default
                Return False
            End If

            ' Mode is tested first, so "Delete complete." appears only when the form is not in
            ' ADD_MODE; delete is only enabled in EDIT_MODE.
            If Mode = DATA_FORM_MODE.ADD_MODE Then
                _IComplicatedMasterFile_DisplayMessage("Add complete.")
            Else
                If _boofromDelete = True Then
                    _IComplicatedMasterFile_DisplayMessage("Delete complete.")
                Else
                    _IComplicatedMasterFile_DisplayMessage("Update complete.")
                End If
            End If
            ' Clears the unsaved-changes state so navigation no longer asks the user to abandon
            ' changes.
            Me.Dirty = False

            Me.Cursor = Cursors.Default
            Return True

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' Shows the exception text, such as the error from a combo with no selection, instead
            ' of letting it reach the click handler, which would swallow it silently.
            _IComplicatedMasterFile_DisplayMessage(ex.Message)
            Return False

        End Try

    End Function


    ''' <summary>
    ''' Checks the fields in a fixed order and stops at the first failure, showing a message and
    ''' focusing the offending control. The msg argument is never written, so callers get only the
    ''' Boolean.
    ''' </summary>
    Private Overloads Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify

        ' Runs each child control's validation first, so pending edits are committed before their
        ' Text values are read.
        Me.ValidateChildren()

        Try

            If txtCode.Text = "" Then
                _IComplicatedMasterFile_DisplayMessage("Code is required")
                txtCode.Focus()
                Return False
            End If
            If qtxtName.Text = "" Then
                _IComplicatedMasterFile_DisplayMessage("Name is required")
                qtxtName.Focus()
                Return False
            End If
            If qtxtAbbr.Text = "" Then
                _IComplicatedMasterFile_DisplayMessage("Abbr is required")
                qtxtAbbr.Focus()
                Return False
            End If
            ' Payee name, a zero class and a zero benefit mapping are each allowed or refused by
            ' flags in _VDPreset.
            If _VDPreset._PayeeNameReqd = True AndAlso qtxtPayeeName.Text = "" Then
                _IComplicatedMasterFile_DisplayMessage("Payee Name is required")
                qtxtPayeeName.Focus()
                Return False


            End If

            If _VDPreset._ClassZeroAllowed = False AndAlso Me.cmbClass.SelectedValue.ToString = "00" Then
                _IComplicatedMasterFile_DisplayMessage("Class option can't be 00")
                cmbClass.Focus()
                Return False
            End If

            If _VDPreset._BenefitMappingZeroAllowed = False AndAlso Me.cmbBenefitMappyingGroup.SelectedValue.ToString = "0000" Then
                _IComplicatedMasterFile_DisplayMessage("Benefit Mapping can't be 0000")
                cmbBenefitMappyingGroup.Focus()
                Return False
            End If

            ' OrElse keeps CInt from running on an empty value. With _ClassMin 1, "00" converts to
            ' 0 and fails; a non-numeric value makes CInt throw, and the Catch returns False
            ' without any message.
            If Me.cmbClass.SelectedValue.ToString = "" OrElse CInt(Me.cmbClass.SelectedValue.ToString) < _VDPreset._ClassMin Then
                _IComplicatedMasterFile_DisplayMessage("Class option can't be less than " & _VDPreset._ClassMin)
                cmbClass.Focus()
                Return False
            End If
            ' Reached only with a non-empty value that passed the minimum check, so this CInt sees
            ' the same convertible text.
            If CInt(Me.cmbClass.SelectedValue.ToString) > _VDPreset._ClassMax Then
                _IComplicatedMasterFile_DisplayMessage("Class option can't be greater than " & _VDPreset._ClassMax)
                cmbClass.Focus()
                Return False
            End If

            ' Same min/max pattern as the class checks, using the benefit-mapping bounds in
            ' _VDPreset.
            If Me.cmbBenefitMappyingGroup.SelectedValue.ToString = "" OrElse CInt(Me.cmbBenefitMappyingGroup.SelectedValue.ToString) < _VDPreset._BenefitMappingMin Then
                _IComplicatedMasterFile_DisplayMessage("Benefit Mapping can't be less than " & _VDPreset._BenefitMappingMin)
                cmbBenefitMappyingGroup.Focus()
                Return False
            End If
            If CInt(Me.cmbBenefitMappyingGroup.SelectedValue.ToString) > _VDPreset._BenefitMappingMax Then
                _IComplicatedMasterFile_DisplayMessage("Benefit Mapping can't be greater than " & _VDPreset._BenefitMappingMax)
                cmbBenefitMappyingGroup.Focus()
                Return False
            End If


            'If VLD data is enetered then it must be in the range defined within the Voluntary Deduction Preset
            If Me.CheckVLD(Me.cmbVLDOverrideRule.SelectedValue.ToString) = False Then
                ' The message lists every value from _AllowedVLD, with a single space shown as
                ' "blank".
                _IComplicatedMasterFile_DisplayMessage("Allowed values for VLD are: " & Me.GetAllowedVLD)
                cmbVLDOverrideRule.Focus()
                Return False

            End If


        Catch ex As Exception
            ' Any conversion or null failure above counts as invalid, but nothing is displayed for
            ' it.
            Return False

        End Try
        Return True
    End Function

    ''' <summary>
    ''' _AllowedVLD is a "|"-separated list. PadRight(1) turns an empty selection into a single
    ''' space, so with "A| |B" an empty value matches the " " entry. Matching is exact and
    ''' case-sensitive.
    ''' </summary>
    Private Function CheckVLD(ByVal ipVLD As String) As Boolean
        'checks the entered value against the range stored in the preset file.

        Dim allowed() As String = Split(_VDPreset._AllowedVLD, "|")
        For i As Integer = LBound(allowed) To UBound(allowed)
            If ipVLD.PadRight(1, " "c) = allowed(i) Then
                Return True

            End If
        Next

        Return False

    End Function

    ''' <summary>
    ''' Builds the readable list used in Verify's message. With "A| |B" the loop produces "A, blank,
    ''' B, " and Trim removes only the final space, leaving "A, blank, B,".
    ''' </summary>
    Private Function GetAllowedVLD() As String
        Dim varitem As String = ""
        Dim allowed() As String
        allowed = Split(_VDPreset._AllowedVLD, "|")
        For i As Integer = LBound(allowed) To UBound(allowed)
            varitem &= IIf(allowed(i) <> " ", allowed(i), "blank").ToString() & ", "
        Next
        Return Trim(varitem)
    End Function


#End Region
#Region " Support Functions "

    ''' <summary>
    ''' Only controls placed directly on the form are visited; controls inside containers keep their
    ''' contents.
    ''' </summary>
    Private Sub ClearScreen()
        'Clears all data/entry on each field on the screen. 
        Try
            Dim aControl As Control
            For Each aControl In Me.Controls
                ' The type is matched by the name string, so subclasses with other names fall
                ' through untouched.
                Select Case TypeName(aControl)
                    Case "TELTANORTextBox"

                        ' The fiscal-year box keeps its value across clears.
                        If aControl.Name <> "txtFY" Then
                            aControl.Text = ""
                        End If
                    Case "TELTANORComboBox"

                        ' Clears a combo by trying "", then " ", then "0". A value that is not in
                        ' the list leaves SelectedValue as Nothing, which sends the code on to the
                        ' next candidate. If none matches, the combo is left with no selection,
                        ' and Save will then fail on it.
                        Dim acombo As TELTANORComboBox = aControl

                        Try

                            acombo.SelectedValue = ""
                        Catch ex As Exception
                        End Try
                        If acombo.SelectedValue Is Nothing Then
                            Try

                                acombo.SelectedValue = " "
                            Catch ex As Exception
                            End Try
                        End If
                        If acombo.SelectedValue Is Nothing Then
                            Try

                                acombo.SelectedValue = "0"
                            Catch ex As Exception
                            End Try
                        End If

                    Case "TELTANORCheckBox"
                        Dim chk As TELTANORCheckBox

                        chk = aControl
                        chk.Checked = False
                End Select
            Next
            aControl = Nothing

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Call after Mode changes, so commands match the current state. Menu items and toolbar buttons
    ''' are set one by one because they are not in Me.Controls.
    ''' </summary>
    Private Sub EnableDisableFields()
        'This enables/disables fields depending on where the user is in the data entry process
        Try

            Select Case Mode
                ' Adding a record: everything is editable, including the code, but delete and row
                ' navigation are off, and the audit label is hidden.
                Case DATA_FORM_MODE.ADD_MODE
                    For Each ctl As Control In Me.Controls
                        ctl.Enabled = True
                    Next
                    Me.mnuSave.Enabled = True
                    Me.tsbSave.Enabled = True
                    Me.tslAudit.Visible = False
                    Me.mnuDelete.Enabled = False
                    Me.tsbDelete.Enabled = False
                    Me.mnuFirst.Enabled = False
                    Me.tsbFirst.Enabled = False
                    Me.mnuPrevious.Enabled = False
                    Me.tsbPrevious.Enabled = False
                    Me.mnuNext.Enabled = False
                    Me.tsbNext.Enabled = False
                    Me.mnuLast.Enabled = False
                    Me.tsbLast.Enabled = False
                    Me.mnuClear.Enabled = True
                    Me.tsbClear.Enabled = True
                    Me.txtCode.Enabled = True

                ' Editing: the code box is locked because it is the record key used by Save. Each
                ' navigation command depends on the main form's row position, so First and
                ' Previous are off on the first row, and Next and Last are off on the last.
                Case DATA_FORM_MODE.EDIT_MODE
                    For Each ctl As Control In Me.Controls
                        ctl.Enabled = True
                    Next
                    Me.mnuSave.Enabled = True
                    Me.tsbSave.Enabled = True
                    Me.mnuDelete.Enabled = True
                    Me.tsbDelete.Enabled = True
                    Me.mnuClear.Enabled = False
                    Me.tsbClear.Enabled = False
                    Me.mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    Me.tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    Me.mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    Me.tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    Me.mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    Me.tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    Me.mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    Me.tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    Me.txtCode.Enabled = False
                ' Nothing is open: save, delete and clear are off and navigation follows the row
                ' position.
                Case DATA_FORM_MODE.NONE_MODE
                    Me.mnuSave.Enabled = False
                    Me.tsbSave.Enabled = False
                    Me.mnuDelete.Enabled = False
                    Me.tsbDelete.Enabled = False
                    Me.mnuClear.Enabled = False
                    Me.tsbClear.Enabled = False
                    Me.mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    Me.tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    Me.mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    Me.tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    Me.mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    Me.tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    Me.mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    Me.tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    Dim aControl As Control
                    For Each aControl In Me.Controls
                        ' The strips are skipped so the commands set above stay reachable.
                        If Not TypeOf aControl Is ToolStrip AndAlso Not TypeOf aControl Is MenuStrip Then
                            aControl.Enabled = False
                        End If
                    Next
                    ' Re-enabled after the loop so the user can still pick a record to open.
                    Me.cboSiblings.Enabled = True

            End Select
        Catch ex As Exception
        End Try

    End Sub
#End Region
End Class
