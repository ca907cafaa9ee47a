' Backs the toolbar, menu and navigation commands of a payroll-name master file form and packs its
' two schedule grids into fixed-size records for saving. Every command handler uses the form
' cursor as a busy flag: it returns at once while the cursor is WaitCursor, sets it while working
' and restores it in Finally. Navigation and the siblings combo move the shared main form to
' another record, then SetDropDowns re-reads that record into the grids. Save, used by both the
' Save and Delete commands, builds up to five main and two deferred records from the grids. It
' concatenates them into one string and hands it with add, update or delete intent to
' ComplexMasterFileData.SaveRecord.
#Region " Imports "

Imports System.IO
Imports System.Windows.Forms
Imports System.Data
Imports TELTANORSystem
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.FileIO
Imports TELTANORSystem.Databases
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.TELTANORNetBase

#End Region

Partial Public Class frmPYNMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region " Class Level Variables "

#End Region

    ''' <summary>
    ''' Builds the schemas of the in-memory tables behind the grids and the APD class combo; it adds
    ''' named columns to existing tables, so a second call on the same tables would fail on
    ''' duplicate column names, and it always returns an empty string.
    ''' </summary>
    Private Function BuildDT() As String

        Dim drRow As DataRow

        With _PaySchedule
            .Columns.Add(_GRD_PAY_SCHEDULE_NAME)
            .Columns.Add(_GRD_PAY_CODE1_NAME)
            .Columns.Add(_GRD_PAY_CODE2_NAME)
            .Columns.Add(_GRD_PAY_CODE3_NAME)
            .Columns.Add(_GRD_PAY_CODE4_NAME)
            .Columns.Add(_GRD_PAY_CODE5_NAME)
            .Columns.Add(_GRD_PAY_CODE6_NAME)
            .Columns.Add(_GRD_PAY_CODE7_NAME)
            .Columns.Add(_GRD_PAY_CODE8_NAME)
            .Columns.Add(_GRD_PAY_CODE9_NAME)
            .Columns.Add(_GRD_PAY_CODE10_NAME)
            ' Clone copies only the column layout, so the deferred schedule table gets the same
            ' eleven columns as the main schedule table with no rows.
            _DefPaySchedule = .Clone
        End With

        ' Fixed lookup list for the APD class combo; the first row holds empty value and
        ' description, so "no class" is a valid choice and Save then stores an empty User3.
        With _APD
            .Columns.Add("Value")
            .Columns.Add("Description")

            drRow = .NewRow
            drRow("Value") = ""
            drRow("Description") = ""
            .Rows.Add(drRow)

            drRow = .NewRow
            drRow("Value") = "R"
            drRow("Description") = "Regular"
            .Rows.Add(drRow)

            drRow = .NewRow
            drRow("Value") = "S"
            drRow("Description") = "Supplemental"
            .Rows.Add(drRow)
        End With

        ' The combo shows the Description column but SelectedValue returns the Value column, which
        ' is the one-letter code Save writes to User3.
        qcmbAPDClass.DataSource = _APD
        qcmbAPDClass.DisplayMember = "Description"
        qcmbAPDClass.ValueMember = "Value"

        ' Columns for the pay schedule master list, combining year and code into YearCode for
        ' lookups.
        With _PayScheduleMF
            .Columns.Add("Year")
            .Columns.Add("Code")
            .Columns.Add("Description")
            .Columns.Add("YearCode")
            .Columns.Add("DefDescription")
        End With

        Return ("")

    End Function

#Region "Form Events"

#Region "Tool Strip Click Event Handlers"

    ''' <summary>
    ''' Saves the current record from either the toolbar button or the menu item; with no mode
    ''' active it does nothing, and Save itself reports success or failure on the message bar.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsbSave.Click, mnuSave.Click

        ' A WaitCursor means another command is still running, so this click is ignored instead of
        ' running a second save over the first.
        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If

        Try

            Me.Cursor = Cursors.WaitCursor

            If Mode = DATA_FORM_MODE.NO_MODE Then
            Else
                ' Clear the message bar
                _IComplicatedMasterFile_DisplayMessage("")

                ' Save the data
                Save()

            End If

        Catch ex As Exception

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Closes the form under the same busy-cursor guard as the other commands.
    ''' </summary>
    Private Sub tsbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsbExit.Click, mnuExit.Click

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
    ''' Clears the screen through ClearScreen, guarded by the busy cursor.
    ''' </summary>
    Private Sub tsbClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsbClear.Click, mnuClear.Click

        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If

        Try

            Me.Cursor = Cursors.WaitCursor

            ClearScreen()

        Catch ex As Exception

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Deletes by running the normal Save path with the delete flag raised, so the same record
    ''' packing is sent with the delete option.
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsbDelete.Click, mnuDelete.Click

        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If

        Try

            ' The confirmation appears before the cursor changes, so cancelling leaves the form
            ' exactly as it was.
            If MessageBox.Show("Are you sure you want to delete this record?", TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Save reads this flag to skip _Verify and to send MF_OPTION_DELETE; Save catches its
            ' own exceptions, so the flag is lowered again after the call.
            _boofromDelete = True
            Save()
            _boofromDelete = False

        Catch ex As Exception

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Moves to the first record; the other navigation handlers below follow the same steps and
    ''' differ only in the main form method they call.
    ''' </summary>
    Private Sub tsbFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsbFirst.Click, mnuFirst.Click

        Dim strHoldKey As String

        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If

        Try

            Me.Cursor = Cursors.WaitCursor

            ' Only in edit or add mode can there be unsaved changes; answering No exits inside the
            ' Try, so Finally still restores the cursor and clears _FormLoading.
            If (Mode = DATA_FORM_MODE.EDIT_MODE) OrElse (Mode = DATA_FORM_MODE.ADD_MODE) Then
                If Dirty = True Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & _
                              "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If

            ' While _FormLoading is True, the SelectedValue change made in SetDropDowns makes
            ' cboSiblings_SelectedIndexChanged exit instead of navigating a second time.
            _FormLoading = True

            ' The main form moves its position and returns the new record key; a blank key means
            ' no move happened and the form is left untouched.
            strHoldKey = _mainForm.GoToFirstRow(1)

            If strHoldKey.Trim <> vbNullString Then
                Call SetDropDowns(strHoldKey)
            End If

        Catch ex As Exception

        Finally

            Me.Cursor = Cursors.Default()
            _FormLoading = False

        End Try

    End Sub

    ''' <summary>
    ''' Moves to the previous record with the same dirty check, loading flag and key handling as
    ''' tsbFirst_Click.
    ''' </summary>
    Private Sub tsbPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsbPrevious.Click, mnuPrevious.Click

        Dim strHoldKey As String

        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If

        Try

            Me.Cursor = Cursors.WaitCursor

            If (Mode = DATA_FORM_MODE.EDIT_MODE) OrElse (Mode = DATA_FORM_MODE.ADD_MODE) Then
                If Dirty = True Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & _
                              "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If

            _FormLoading = True

            strHoldKey = _mainForm.GoToPreviousRow(1)

            If strHoldKey.Trim <> vbNullString Then
                Call SetDropDowns(strHoldKey)
            End If

        Catch ex As Exception

        Finally

            Me.Cursor = Cursors.Default()
            _FormLoading = False

        End Try

    End Sub

    ''' <summary>
    ''' Moves to the next record with the same dirty check, loading flag and key handling as
    ''' tsbFirst_Click.
    ''' </summary>
    Private Sub tsbNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsbNext.Click, mnuNext.Click

        Dim strHoldKey As String

        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If

        Try

            Me.Cursor = Cursors.WaitCursor

            If (Mode = DATA_FORM_MODE.EDIT_MODE) OrElse (Mode = DATA_FORM_MODE.ADD_MODE) Then
                If Dirty = True Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & _
                              "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If

            _FormLoading = True

            strHoldKey = _mainForm.GoToNextRow(1)

            If strHoldKey.Trim <> vbNullString Then
                Call SetDropDowns(strHoldKey)
            End If

        Catch ex As Exception

        Finally

            Me.Cursor = Cursors.Default()
            _FormLoading = False

        End Try

    End Sub

    ''' <summary>
    ''' Moves to the last record with the same dirty check, loading flag and key handling as
    ''' tsbFirst_Click.
    ''' </summary>
    Private Sub tsbLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsbLast.Click, mnuLast.Click

        Dim strHoldKey As String

        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If

        Try

            Me.Cursor = Cursors.WaitCursor

            If (Mode = DATA_FORM_MODE.EDIT_MODE) OrElse (Mode = DATA_FORM_MODE.ADD_MODE) Then
                If Dirty = True Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & _
                              "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If

            _FormLoading = True

            strHoldKey = _mainForm.GoToLastRow(1)

            If strHoldKey.Trim <> vbNullString Then
                Call SetDropDowns(strHoldKey)
            End If

        Catch ex As Exception

        Finally

            Me.Cursor = Cursors.Default
            _FormLoading = False

        End Try

    End Sub

    ''' <summary>
    ''' Prints an image of the form through TELTANORFormPrinter under the busy-cursor guard.
    ''' </summary>
    Private Sub tsbPrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsbPrintScreen.Click, mnuPrintScreen.Click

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

#End Region
   
    ''' <summary>
    ''' Jumps straight to the record the user picks in the siblings combo, keeping the main form's
    ''' position and this form's grids in step.
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cboSiblings.SelectedIndexChanged

        If Me.Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If

        Try

            ' Changes made in code while navigating or loading must not trigger another jump.
            If _FormLoading Then
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' In add mode the combo change is ignored, so the record being typed is never
            ' replaced; the dirty check below is therefore reached only in edit or no mode.
            If Mode = DATA_FORM_MODE.ADD_MODE Then
                Exit Sub
            End If

            If (Mode = DATA_FORM_MODE.EDIT_MODE) OrElse (Mode = DATA_FORM_MODE.ADD_MODE) Then

                If Dirty = True Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & _
                              "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If

            End If

            ' The main form is moved first, then SetDropDowns reloads the grids; setting the combo
            ' to its own value again does not re-enter here because the cursor is already
            ' WaitCursor.
            _mainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString, 1)
            SetDropDowns(cboSiblings.SelectedValue.ToString)

        Catch ex As Exception

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Shows the record whose key is holdValue: it selects that key in the siblings combo, resets
    ''' the grids, then fetches the record; it always returns an empty string.
    ''' </summary>
    Private Function SetDropDowns(ByVal holdValue As String) As String

        cboSiblings.SelectedValue = holdValue

        ' The grids are reset before the fetch so the retrieved record fills the layout
        ' LoadBlankGrid prepares.
        LoadBlankGrid()

        ' Retrieve the current record from the Master File
        GetComplicatedMasterFileRecord()


        Return ("")

    End Function

    ''' <summary>
    ''' Stores the column layout of both schedule grids under their own keys, then the form's
    ''' settings; any failure is swallowed so storing layout never blocks the caller.
    ''' </summary>
    Private Sub SaveSettings()

        Try
            SaveCustomSettings.SaveGridSettings(qgrdPaySchedules, True, True, True, "qgrdPaySchedules")
            SaveCustomSettings.SaveGridSettings(qgrdDeferredPaySchedule, True, True, True, "qgrdDeferredPaySchedule")

            SaveCustomSettings.SaveFormSettings(Me, "")

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Restores stored form settings, passing two fixed numbers with the form; errors are ignored
    ''' so a missing setting leaves the designer layout.
    ''' </summary>
    Private Sub LoadSettings()

        Try

            SaveCustomSettings.LoadFormSettings(Me, 890, 700, "")

        Catch ex As Exception

        End Try

    End Sub

#Region " _IComplicatedMasterFile Methods "

    ''' <summary>
    ''' Packs the grids into main and deferred records and sends them as one add, update or delete;
    ''' returns True only after SaveRecord succeeds, and False on no mode, failed checks, a
    ''' duplicate add or any exception.
    ''' </summary>
    Private Function Save() As Object Implements _IComplicatedMasterFile.Save

        Dim intPayScheduleCount As Integer

        Try

            Dim intColumnCount As Integer
            Dim intFirstRow As Integer
            Dim SecondRowUsed As Integer
            Dim PayRecReturned As String
            Dim strKey As String
            Dim intRecordNumberToUse As Integer
            Dim AddUpdateFlag As GlobalServerCalls.MFOption
            Dim hldResp As String

            If Mode = DATA_FORM_MODE.NO_MODE Then
                Return (False)
            End If

            ' Deletes skip field validation, since the record is being removed rather than
            ' changed.
            If _boofromDelete = False Then
                hldResp = ""
                If _Verify(hldResp) = False Then
                    Return (False)
                End If
            End If

            ' A new record's key is the year text followed by the payroll name, the same form
            ' later sent as MFKey, so a duplicate is rejected before anything is packed.
            If Mode = DATA_FORM_MODE.ADD_MODE Then
                strKey = txtFY.Text & txtPayrollName.Text

                If DoesRecordExist(strKey) Then
                    Me._IComplicatedMasterFile_DisplayMessage("This record already exists")
                    Me.Cursor = Cursors.Default
                    Return (False)
                End If
            End If

            ' ReDim without Preserve creates fresh arrays, so entries from an earlier save do not
            ' remain; slots left unused keep a Yr of Nothing, which marks them unused when the
            ' string is built below.
            ReDim _PayName(4)          ' 00-04
            ReDim _DefPayName(2)

            intRecordNumberToUse = 0

            With _PayName(0)
                .SeqNo = "00"
                .Paynam = txtPayrollName.Text
                ' Pads the year to two digits, for example "5" becomes "05".
                .Yr = txtFY.Text.PadLeft(2, "0"c)
                ' IIf returns Object, so ToString turns the chosen "Y" or "N" into a string.
                .CancelApd = IIf(qchkDirectDeposit.Checked = True, "Y", "N").ToString
                .IgnoreSpecialTax = IIf(qchkIgnoreW4.Checked = True, "Y", "N").ToString
                .User1 = txtUserDefined.Text
                .PrintLeave = IIf(qchkPrintLeave.Checked = True, "Y", "N").ToString
                .User3 = qcmbAPDClass.SelectedValue.ToString
                ReDim .Ps(_GRD_PAY_CODE9)
                ReDim .Pc(100)

                ' Walks the grid once, placing each non-blank schedule into the current record
                ' and, when that record is full and another non-blank row appears, opening the
                ' next record with sequence number 01, 02 and so on; a sixth record would fall
                ' outside the five slots, raise an exception and end in "The record was not
                ' saved."
                For intRowCount As Integer = 0 To (Me.qgrdPaySchedules.RowCount - 1)
                    If intPayScheduleCount = _GRD_PAY_CODE9 AndAlso qgrdPaySchedules.Item(_GRD_PAY_SCHEDULE, intRowCount).Value.ToString <> "" Then     'reset counter after 10 recores

                        intPayScheduleCount = 0
                        intColumnCount = 0
                     
                        intRecordNumberToUse += 1
                        With _PayName(intRecordNumberToUse)
                            .SeqNo = intRecordNumberToUse.ToString.PadLeft(2, "0"c)
                            .Paynam = txtPayrollName.Text
                            .Yr = txtFY.Text.PadLeft(2, "0"c)
                            .CancelApd = IIf(qchkDirectDeposit.Checked = True, "Y", "N").ToString
                            .IgnoreSpecialTax = IIf(qchkIgnoreW4.Checked = True, "Y", "N").ToString
                            .User1 = txtUserDefined.Text
                            .PrintLeave = IIf(qchkPrintLeave.Checked = True, "Y", "N").ToString
                            .User3 = qcmbAPDClass.SelectedValue.ToString
                            ReDim .Ps(_GRD_PAY_CODE9)
                            ReDim .Pc(100)
                        End With
                    End If

                    ' Rows with a blank schedule cell are skipped entirely and do not use a slot.
                    If qgrdPaySchedules.Item(_GRD_PAY_SCHEDULE, intRowCount).Value.ToString <> "" Then
                        With _PayName(intRecordNumberToUse)
                            .Ps(intPayScheduleCount) = qgrdPaySchedules.Item(_GRD_PAY_SCHEDULE, intRowCount).Value.ToString
                            intColumnCount = _GRD_PAY_CODE1
                            Do Until intColumnCount > _GRD_PAY_CODE10
                                ' Each schedule's codes go into Pc at an offset of
                                ' intPayScheduleCount times _GRD_PAY_CODE9, plus the column's
                                ' distance from _GRD_PAY_CODE1; so the third schedule in a record,
                                ' with count 2, stores its first code at 2 * _GRD_PAY_CODE9.
                                .Pc(intPayScheduleCount * _GRD_PAY_CODE9 + intColumnCount - _GRD_PAY_CODE1) = qgrdPaySchedules.Item(intColumnCount, intRowCount).Value.ToString
                                intColumnCount += 1
                            Loop
                            intPayScheduleCount += 1   'count pay schedule
                        End With
                    End If
                Next
            End With

            'deferred pay schedules
            intPayScheduleCount = 0
            ' The deferred grid is packed the same way into _DefPayName, with counters reset so
            ' its numbering starts again at 00.
            intColumnCount = 0
            intRecordNumberToUse = 0
            With _DefPayName(0)
                .SeqNo = "00"
                .Paynam = txtPayrollName.Text
                .Yr = txtFY.Text.PadLeft(2, "0"c)

                ReDim .Ps(_GRD_PAY_CODE9)
                ReDim .YrNo(_GRD_PAY_CODE9)
                ReDim .PcNo(100)
                For intRowCount As Integer = 0 To (Me.qgrdDeferredPaySchedule.RowCount - 1)
                    If intPayScheduleCount = _GRD_PAY_CODE9 AndAlso qgrdDeferredPaySchedule.Item(_GRD_PAY_SCHEDULE, intRowCount).Value.ToString <> "" Then     'reset counter after 10 recores

                        intPayScheduleCount = 0
                        intColumnCount = 0

          
                        intRecordNumberToUse += 1
                        With _DefPayName(intRecordNumberToUse)
                            .SeqNo = intRecordNumberToUse.ToString.PadLeft(2, "0"c)
                            .Paynam = txtPayrollName.Text
                            .Yr = txtFY.Text.PadLeft(2, "0"c)
                            ReDim .Ps(_GRD_PAY_CODE9)
                            ReDim .YrNo(_GRD_PAY_CODE9)
                            ReDim .PcNo(100)
                        End With

                    End If

                    If qgrdDeferredPaySchedule.Item(_GRD_PAY_SCHEDULE, intRowCount).Value.ToString <> "" Then
                        booDefPayScheduleEntered = True
                        With _DefPayName(intRecordNumberToUse)
                            ' A deferred schedule cell carries a two-character year followed by
                            ' the schedule: for "07WEEKLY", YrNo gets "07" and Ps gets "WEEKLY";
                            ' Mid is 1-based and tolerates shorter strings.
                            .Ps(intPayScheduleCount) = Mid(qgrdDeferredPaySchedule.Item(_GRD_PAY_SCHEDULE, intRowCount).Value.ToString, 3, 6)
                            .YrNo(intPayScheduleCount) = Mid(qgrdDeferredPaySchedule.Item(_GRD_PAY_SCHEDULE, intRowCount).Value.ToString, 1, 2)
                            intColumnCount = _GRD_PAY_CODE1
                            Do Until intColumnCount > _GRD_PAY_CODE10
                                .PcNo(intPayScheduleCount * _GRD_PAY_CODE9 + intColumnCount - _GRD_PAY_CODE1) = qgrdDeferredPaySchedule.Item(intColumnCount, intRowCount).Value.ToString
                                intColumnCount += 1
                            Loop
                            intPayScheduleCount += 1   'count pay schedule
                        End With

                    End If
                Next
            End With
            'count use
            intFirstRow = 0
            ' intFirstRow and SecondRowUsed count how many main and deferred records are joined
            ' into PayRecReturned, and SaveRecord receives both counts.
            SecondRowUsed = 0

            PayRecReturned = ""
            ' Main records come first in the string, each serialized in the server's data type,
            ' followed by any deferred records.
            For IntCount As Integer = 0 To 4
                If _PayName(IntCount).Yr IsNot Nothing Then
                    PayRecReturned = PayRecReturned & _PayName(IntCount).AsString(_MySocketProxy.ServerDataType)
                    intFirstRow = intFirstRow + 1
                End If
            Next IntCount

            ' Deferred records are appended only once a non-blank deferred schedule has been seen.
            If booDefPayScheduleEntered = True Then
                For IntCount As Integer = 0 To 1
                    If _DefPayName(IntCount).Yr IsNot Nothing Then
                        PayRecReturned = PayRecReturned & _DefPayName(IntCount).AsString(_MySocketProxy.ServerDataType)
                        SecondRowUsed = SecondRowUsed + 1
                    End If
                Next IntCount
            End If


            ' Edit mode updates and add mode adds; the delete flag overrides both, so a delete
            ' started in add mode is still sent as a delete.
            If Mode = DATA_FORM_MODE.ADD_MODE Then
                AddUpdateFlag = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                AddUpdateFlag = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If

            If _boofromDelete = True Then
                AddUpdateFlag = GlobalServerCalls.MFOption.MF_OPTION_DELETE
            End If

            Dim objRecord As New ComplexMasterFileData

            With objRecord

                ' The security ID is padded right with spaces to four characters, while district
                ' and year are padded left with zeros to two.
                .mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, CChar(" "))
                .mstrDistrict = TELTANORClass.UserDiNo.PadLeft(2, "0"c)
                .mstrFY = TELTANORClass.UserYear.PadLeft(2, "0"c)
                .code = txtPayrollName.Text

                .MFKey = txtFY.Text & txtPayrollName.Text
                .mstrRecordToSave = PayRecReturned
            End With

            ' When SaveRecord reports failure, the mode messages and the clearing of Dirty are
            ' skipped, so the form stays marked as changed.
            If objRecord.SaveRecord(AddUpdateFlag, MasterFile, Me, intFirstRow.ToString, SecondRowUsed.ToString) = False Then
                Me.Cursor = Cursors.Default
                Return (False)
            End If

            ' Add mode is checked before the delete flag, so a delete made while adding still
            ' reports "Add complete."
            If Mode = DATA_FORM_MODE.ADD_MODE Then
                _IComplicatedMasterFile_DisplayMessage("Add complete.")
            ElseIf _boofromDelete = True Then
                _IComplicatedMasterFile_DisplayMessage("Delete complete.")
            Else
                _IComplicatedMasterFile_DisplayMessage("Update complete.")
            End If

            ' Clear the dirty flag
            Dirty = False

            ' Set the cursor back to the default
            Me.Cursor = Cursors.Default

            ' Send back the 'Save Successful' flag
            Return (True)

        Catch ex As Exception
            ' Every exception in packing or sending ends here, leaving Dirty unchanged so the
            ' user's edits remain marked as unsaved.
            _IComplicatedMasterFile_DisplayMessage("The record was not saved.")
            Me.Cursor = Cursors.Default
            ' Return the 'Save Failed' flag

            Return (False)
        End Try


    End Function

#End Region


End Class
