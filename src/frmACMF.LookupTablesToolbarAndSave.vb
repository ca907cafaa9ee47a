' Sets up the accrual-bucket grid and its fixed pick lists, handles the toolbar and menu commands,
' and turns the grid into a rules record for saving. Each click handler uses the wait cursor as a
' busy flag: a click that arrives while it is showing is ignored, and a Finally block always
' restores the default cursor. The navigation handlers ask before dropping unsaved edits and move
' through _mainForm. They then reload the screen through SetDropDowns, with _FormLoading raised so
' the sibling combo's change event does not navigate a second time. _SAVE copies ten grid rows
' into _ACRules, serializes it and passes it to ComplexMasterFileData.SaveRecord. It chooses add,
' update or delete from Mode and _boofromDelete, so Delete reuses the Save path with the flag set.
Imports System.Data.SqlClient
Imports TELTANORSystem.TELTANORNetBase.clsCommon
Imports TELTANORSystem.TELTANORNetBase.frmDisplay
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.GUI.Controls
Imports VelriLia.GlobalServerCalls
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.Support

Partial Public Class frmACMF
    Inherits Form
    Implements _IComplicatedMasterFile
#Region "Private Objects"

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Adds the grid columns to _BucketData and builds the lookup tables for the grid's drop-down
    ''' cells, then always returns an empty string. It has to run only once per table instance,
    ''' because adding a column name that already exists makes DataColumnCollection.Add throw.
    ''' </summary>
    Private Function BuildDT() As String
        Dim grd As DataTable
        Dim dr As DataRow

        grd = _BucketData

        grd.Columns.Add(_GRD_BUCKET_NAME)
        grd.Columns.Add(_GRD_ACCR_RATE_NAME)
        grd.Columns.Add(_GRD_CARRY_OVER_NAME)
        grd.Columns.Add(_GRD_MAX_ACCR_NAME)
        grd.Columns.Add(_GRD_CALC_FTE_NAME)
        grd.Columns.Add(_GRD_FTE_CODE_NAME)
        grd.Columns.Add(_GRD_PROB_VALUE_NAME)
        grd.Columns.Add(_GRD_ROLL_CODE_NAME)
        grd.Columns.Add(_GRD_RESET_RULE_NAME)
        grd.Columns.Add(_GRD_RESET_VAL_NAME)
        ' These twelve columns are the monthly flags, in the order that _SAVE maps to offsets 0 to
        ' 11. DataTable column names must be unique, so the second and third uses of J, A and M
        ' come from the _GRD_ constants rather than repeating the letter.
        grd.Columns.Add("J")
        grd.Columns.Add("A")
        grd.Columns.Add("S")
        grd.Columns.Add("O")
        grd.Columns.Add("N")
        grd.Columns.Add("D")
        grd.Columns.Add(_GRD_J2_NAME)
        grd.Columns.Add("F")
        grd.Columns.Add("M")
        grd.Columns.Add(_GRD_A2_NAME)
        grd.Columns.Add(_GRD_M2_NAME)
        grd.Columns.Add(_GRD_J3_NAME)
        grd.Columns.Add(_GRD_WORK_CAL_NAME)
        grd.Columns.Add(_GRD_WORK_CAL2_NAME)
        grd.Columns.Add(_GRD_WORK_CAL3_NAME)
        grd.Columns.Add(_GRD_OVERFLOW_NAME)

        With _LeaveGroup
            .Columns.Add("Value")
            .Columns.Add("Description")

            ' DataTable.Clone copies only the schema. Because it runs before any rows exist, each
            ' of these tables starts empty with just Value and Description. _ResetRule,
            ' _WorkCalendar and _Overflow are filled below; the other clones get no rows in this
            ' method.
            _ServiceYears2 = .Clone
            _RollCode = .Clone
            _ResetRule = .Clone
            _WorkCalendar = .Clone
            _FTECode = .Clone
            _Overflow = .Clone

        End With

        ' _ServiceYears1 has an extra Label column and is not one of the clones of _LeaveGroup.
        With _ServiceYears1
            .Columns.Add("Value")
            .Columns.Add("Description")
            .Columns.Add("Label")
        End With

        With _CalcFTE
            .Columns.Add("Value")
            .Columns.Add("Description")

            ' The leading blank row lets a bucket have no FTE calculation code. The remaining five
            ' codes use the same text for Value and Description.
            dr = .NewRow
            dr.Item("Value") = ""
            dr.Item("Description") = ""
            .Rows.Add(dr)

            dr = .NewRow
            dr.Item("Value") = "AP"
            dr.Item("Description") = "AP"
            .Rows.Add(dr)

            dr = .NewRow
            dr.Item("Value") = "PP"
            dr.Item("Description") = "PP"
            .Rows.Add(dr)

            dr = .NewRow
            dr.Item("Value") = "HP"
            dr.Item("Description") = "HP"
            .Rows.Add(dr)

            dr = .NewRow
            dr.Item("Value") = "HL"
            dr.Item("Description") = "HL"
            .Rows.Add(dr)

            dr = .NewRow
            dr.Item("Value") = "HA"
            dr.Item("Description") = "HA"
            .Rows.Add(dr)


        End With

        ' Unlike the other lists, _ResetRule has no blank row. It gets six fixed codes and then B0
        ' to B9 and E0 to E9, which makes 26 rows. The first three descriptions carry a trailing
        ' space that their values do not have.
        With _ResetRule

            dr = .NewRow
            dr.Item("Value") = "M"
            dr.Item("Description") = "M "
            .Rows.Add(dr)

            dr = .NewRow
            dr.Item("Value") = "E"
            dr.Item("Description") = "E "
            .Rows.Add(dr)

            dr = .NewRow
            dr.Item("Value") = "B"
            dr.Item("Description") = "B "
            .Rows.Add(dr)

            dr = .NewRow
            dr.Item("Value") = "MV"
            dr.Item("Description") = "MV"
            .Rows.Add(dr)

            dr = .NewRow
            dr.Item("Value") = "EV"
            dr.Item("Description") = "EV"
            .Rows.Add(dr)

            dr = .NewRow
            dr.Item("Value") = "BV"
            dr.Item("Description") = "BV"
            .Rows.Add(dr)

            ' Concatenation turns the counter into text, so i = 3 gives "B3" and the next loop
            ' gives "E3".
            For i = 0 To 9
                dr = .NewRow
                dr.Item("Value") = "B" & i
                dr.Item("Description") = "B" & i
                .Rows.Add(dr)
            Next i

            For i = 0 To 9
                dr = .NewRow
                dr.Item("Value") = "E" & i
                dr.Item("Description") = "E" & i
                .Rows.Add(dr)
            Next i

        End With

        With _Overflow

            dr = .NewRow
            dr.Item("Value") = ""
            dr.Item("Description") = ""
            .Rows.Add(dr)

            ' Overflow targets are bucket numbers 01 to 10, padded to two characters (3
            ' becomes "03"), after a blank row for no overflow.
            For i = 1 To 10
                dr = .NewRow
                dr.Item("Value") = i.ToString.PadLeft(2, "0")
                dr.Item("Description") = i.ToString.PadLeft(2, "0")
                .Rows.Add(dr)
            Next i

        End With

        ' Seven work-calendar choices, counting the blank row for none.
        With _WorkCalendar

            dr = .NewRow
            dr.Item("Value") = ""
            dr.Item("Description") = ""
            .Rows.Add(dr)

            dr = .NewRow
            dr.Item("Value") = "Y"
            dr.Item("Description") = "Y"
            .Rows.Add(dr)

            dr = .NewRow
            dr.Item("Value") = "Y#"
            dr.Item("Description") = "Y#"
            .Rows.Add(dr)

            dr = .NewRow
            dr.Item("Value") = "YR"
            dr.Item("Description") = "YR"
            .Rows.Add(dr)

            dr = .NewRow
            dr.Item("Value") = "MM"
            dr.Item("Description") = "MM"
            .Rows.Add(dr)

            dr = .NewRow
            dr.Item("Value") = "MY"
            dr.Item("Description") = "MY"
            .Rows.Add(dr)

            dr = .NewRow
            dr.Item("Value") = "YD"
            dr.Item("Description") = "YD"
            .Rows.Add(dr)
        End With

        Return ""

    End Function

    ''' <summary>
    ''' Returns an empty string and changes no state.
    ''' </summary>
    Private Function LoadDropDowns() As String

        Return ""

    End Function

    ''' <summary>
    ''' Save is ignored when Mode is MODE_ZERO, and the Finally block still resets the cursor. The
    ''' message area is cleared before saving, so only the result of this save stays visible. The
    ''' Boolean from _SAVE is discarded; _SAVE catches its own exceptions and shows their text.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As EventArgs) _
            Handles tsbSave.Click, mnuSave.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Cursor = Cursors.WaitCursor
            If Mode = MODE_ZERO Then Exit Sub
            DisplayMessage("")
            _SAVE()

        Catch ex As Exception
            Exit Sub
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The cursor is reset in Finally after Close has run.
    ''' </summary>
    Private Sub tsbExit_Click(ByVal sender As Object, ByVal e As EventArgs) _
            Handles tsbExit.Click, mnuExit.Click

        If Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Cursor = Cursors.WaitCursor
            Close()
        Catch ex As Exception
            Exit Sub
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbClear_Click(ByVal sender As Object, ByVal e As EventArgs) _
            Handles tsbClear.Click, mnuClear.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Cursor = Cursors.WaitCursor

            ClearScreen()

        Catch ex As Exception
            Exit Sub
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' _boofromDelete stays True only while _SAVE runs. During that call _SAVE skips Verify and
    ''' sends a delete. _SAVE traps every exception itself, so the flag is always set back to False
    ''' afterwards.
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As Object, ByVal e As EventArgs) _
            Handles tsbDelete.Click, mnuDelete.Click

        If Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Cursor = Cursors.WaitCursor
            _boofromDelete = True
            _SAVE()
            _boofromDelete = False

        Catch ex As Exception
            Exit Sub
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' If the user answers No to the abandon prompt, the handler exits, and Finally still restores
    ''' the cursor and clears _FormLoading.
    ''' </summary>
    Private Sub tsbFirst_Click(ByVal sender As Object, ByVal e As EventArgs) _
            Handles tsbFirst.Click, mnuFirst.Click

        If Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Cursor = Cursors.WaitCursor

            If Mode = MODE_ADDNEW OrElse Mode = MODE_EDIT Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbNewLine _
                              & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If

            ' While _FormLoading is True, cboSiblings_SelectedIndexChanged returns at once.
            ' SetDropDowns assigns the combo's SelectedValue, and this stops that assignment from
            ' triggering another navigation.
            _FormLoading = True
            Dim MFkey As String = _mainForm.GoToFirstRow(1)

            ' A blank key from _mainForm leaves the current screen unchanged.
            If MFkey.Trim <> "" Then
                SetDropDowns(MFkey)
            End If

        Catch ex As Exception
            Exit Sub
        Finally
            Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as tsbFirst_Click, but it steps to the previous row through _mainForm.
    ''' </summary>
    Private Sub tsbPrevious_Click(ByVal sender As Object, ByVal e As EventArgs) _
            Handles tsbPrevious.Click, mnuPrevious.Click

        If Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Cursor = Cursors.WaitCursor

            If Mode = MODE_ADDNEW OrElse Mode = MODE_EDIT Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbNewLine _
                     & "Do you wish to abandon your change?",
                     MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If

            _FormLoading = True
            Dim MFkey As String = _mainForm.GoToPreviousRow(1)

            If MFkey.Trim <> "" Then
                SetDropDowns(MFkey)
            End If

        Catch ex As Exception
            Exit Sub
        Finally
            Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as tsbFirst_Click, but it steps to the next row.
    ''' </summary>
    Private Sub tsbNext_Click(ByVal sender As Object, ByVal e As EventArgs) _
       Handles tsbNext.Click, mnuNext.Click

        If Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Cursor = Cursors.WaitCursor

            If Mode = MODE_ADDNEW OrElse Mode = MODE_EDIT Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbNewLine _
                              & "Do you wish to abandon your change?",
                              MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If

            _FormLoading = True
            Dim MFkey As String = _mainForm.GoToNextRow(1)

            If MFkey.Trim <> "" Then
                SetDropDowns(MFkey)
            End If

        Catch ex As Exception
            Exit Sub
        Finally
            Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbLast_Click(ByVal sender As Object, ByVal e As EventArgs) _
       Handles tsbLast.Click, mnuLast.Click

        If Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Cursor = Cursors.WaitCursor

            If Mode = MODE_ADDNEW OrElse Mode = MODE_EDIT Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbNewLine _
                              & "Do you wish to abandon your change?",
                              MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If

            _FormLoading = True
            Dim MFkey As String = _mainForm.GoToLastRow(1)

            If MFkey.Trim <> "" Then
                SetDropDowns(MFkey)
            End If

            ' The Exit Sub inside Try still runs the Finally block, so the cursor and _FormLoading
            ' are reset.
            Exit Sub
        Catch ex As Exception
            Exit Sub
        Finally
            Cursor = Cursors.Default
            _FormLoading = False
        End Try

    End Sub

    ''' <summary>
    ''' Prints an image of the whole form through TELTANORFormPrinter; any exception is swallowed.
    ''' </summary>
    Private Sub tsbPrintScreen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbPrintScreen.Click, mnuPrintScreen.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Cursor = Cursors.WaitCursor
            TELTANORFormPrinter.PrintForm(Me, True, True)
        Catch ex As Exception
            Exit Sub
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Moves to the record chosen in the sibling combo. Changes made in code while _FormLoading is
    ''' set are ignored.
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboSiblings.SelectedIndexChanged

        If Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            If _FormLoading Then Exit Sub

            Cursor = Cursors.WaitCursor

            ' In add mode a new sibling choice does not load anything, so the new record being
            ' typed is kept. The check below therefore only prompts in edit mode.
            If Mode = MODE_ADDNEW Then Exit Sub

            If Mode = MODE_ADDNEW OrElse Mode = MODE_EDIT Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbNewLine _
                     & "Do you wish to abandon your change?",
                     MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If

            ' SetDropDowns assigns the same value back to the combo. If that raises this event
            ' again, the wait cursor is already set, so the first line exits.
            _mainForm.GoToRowForCode(CType(cboSiblings.SelectedValue, String), 0)
            SetDropDowns(CType(cboSiblings.SelectedValue, String))

            Exit Sub

        Catch ex As Exception
            Exit Sub
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Selects holdValue in the sibling combo, blanks the bucket grid with LoadBlankGrid, and then
    ''' loads the record with GetComplicatedMasterFileRecord. It always returns an empty string.
    ''' </summary>
    Private Function SetDropDowns(ByVal holdValue As String) As String

        cboSiblings.SelectedValue = holdValue

        LoadBlankGrid()

        GetComplicatedMasterFileRecord()

        Return ""
    End Function

    ''' <summary>
    ''' Stores the bucket grid layout under the name "qgrdACBuckets" together with the form
    ''' settings. Any failure is ignored.
    ''' </summary>
    Private Sub SaveSettings()
        Try
            SaveCustomSettings.SaveGridSettings(qgrdACBuckets, True, True, True, "qgrdACBuckets")
            SaveCustomSettings.SaveFormSettings(Me, "")
        Catch ex As Exception
            'til something better comes along
        End Try
    End Sub

    ''' <summary>
    ''' Restores the saved form settings, passing 890 and 700 to LoadFormSettings. Any failure is
    ''' ignored.
    ''' </summary>
    Private Sub LoadSettings()
        Try
            SaveCustomSettings.LoadFormSettings(Me, 890, 700, "")
        Catch ex As Exception
            'til something better comes along
        End Try
    End Sub
#End Region

#Region "Interface Methods"
    ''' <summary>
    ''' Returns a boxed Boolean. It is False for MODE_ZERO, a failed Verify, an existing key in add
    ''' mode, a failed SaveRecord or any exception, and True only when SaveRecord succeeds.
    ''' </summary>
    Private Function _SAVE() As Object Implements _IComplicatedMasterFile.Save

        Try
            Dim opt As MFOption
            Dim ErrorString As String

            If Mode = MODE_ZERO Then Return False

            ' Verify is skipped for deletes, so a record can be removed whatever its grid contents
            ' are.
            If _boofromDelete = False Then
                ErrorString = ""
                If Verify(ErrorString) = False Then
                    Return False
                End If
            End If

            If Mode = MODE_ADDNEW Then
                ' The key is the district padded to two digits, then the leave group, a dash and
                ' the service years. For example, district "5", group "AB" and years "03" give
                ' "05AB-03". This is the same form as rec.MFKey below.
                Dim key = UserDiNo.PadLeft(2, "0") _
                    & CType(cboLeaveGroups.SelectedValue, String) & "-" _
                    & CType(cboServiceYears.SelectedValue, String)
                If DoesRecordExist(key) Then
                    DisplayMessage("This record already exists")
                    Cursor = Cursors.Default
                    Return False
                End If
            End If

            ' A new rules object is built on every save. Each ReDim(10) gives indices 0 to 10, but
            ' only 0 to 9 are filled, one per grid row.
            _ACRules = New PERPAY.M_ABT_AC_RULES()

            With _ACRules
                ReDim .AcrRate(10)
                ReDim .AcrCarryover(10)
                ReDim .AcrMax(10)
                ReDim .AcrCalcFte(10)
                ReDim .AcrFteCode(10)
                ReDim .AcrProbVal(10)
                ReDim .AcrRollCode(10)
                ReDim .AcrResRule(10)
                ReDim .AcrResVal(10)
                ' AcrMoInd holds twelve monthly flags per bucket, flattened as bucket * 12 +
                ' month offset; bucket 3, offset 5 lands at 41. Bucket 9 uses 108 to 119, inside
                ' the upper bound of 120.
                ReDim .AcrMoInd(120)
                ReDim .AcrWorkCal(10)
                ' AcrWorkDay holds two values per bucket, at r * 2 and r * 2 + 1, so bucket 9 uses
                ' 18 and 19.
                ReDim .AcrWorkDay(20)
                ReDim .AcrOverflow(10)

                .AcrLvg = CType(cboLeaveGroups.SelectedValue, String)
                .AcrSy = CType(cboServiceYears.SelectedValue, String)
                .AcrDiNo = UserDiNo

                ' For a read-only row the loop skips all assignments, so that bucket's array
                ' entries keep their default values.
                For r = 0 To 9
                    If qgrdACBuckets.Rows.Item(r).ReadOnly = True Then Continue For
                    ' CDbl throws on an empty or non-numeric cell. The Catch at the end then
                    ' shows the error message and returns False.
                    .AcrRate(r) = CDbl(qgrdACBuckets(_GRD_ACCR_RATE_NAME, r).Value.ToString)
                    .AcrCarryover(r) = CDbl(qgrdACBuckets(_GRD_CARRY_OVER_NAME, r).Value.ToString)
                    .AcrMax(r) = CDbl(qgrdACBuckets(_GRD_MAX_ACCR_NAME, r).Value.ToString)
                    .AcrCalcFte(r) = qgrdACBuckets(_GRD_CALC_FTE_NAME, r).Value.ToString
                    .AcrFteCode(r) = qgrdACBuckets(_GRD_FTE_CODE_NAME, r).Value.ToString
                    .AcrProbVal(r) = CDbl(qgrdACBuckets(_GRD_PROB_VALUE_NAME, r).Value.ToString)
                    .AcrRollCode(r) = qgrdACBuckets(_GRD_ROLL_CODE_NAME, r).Value.ToString
                    .AcrResRule(r) = qgrdACBuckets(_GRD_RESET_RULE_NAME, r).Value.ToString
                    .AcrResVal(r) = CDbl(qgrdACBuckets(_GRD_RESET_VAL_NAME, r).Value.ToString)
                    For z As Integer = 0 To 11
                        ' Monthly flags are saved in upper case. Offsets 0 to 11 follow the month
                        ' column order that BuildDT creates.
                        .AcrMoInd((r * 12) + 0) = qgrdACBuckets.Item("J", r).Value.ToString.ToUpper
                        .AcrMoInd((r * 12) + 1) = qgrdACBuckets.Item("A", r).Value.ToString.ToUpper
                        .AcrMoInd((r * 12) + 2) = qgrdACBuckets.Item("S", r).Value.ToString.ToUpper
                        .AcrMoInd((r * 12) + 3) = qgrdACBuckets.Item("O", r).Value.ToString.ToUpper
                        .AcrMoInd((r * 12) + 4) = qgrdACBuckets.Item("N", r).Value.ToString.ToUpper
                        .AcrMoInd((r * 12) + 5) = qgrdACBuckets.Item("D", r).Value.ToString.ToUpper
                        .AcrMoInd((r * 12) + 6) = qgrdACBuckets.Item(_GRD_J2_NAME, r).Value.ToString.ToUpper
                        .AcrMoInd((r * 12) + 7) = qgrdACBuckets.Item("F", r).Value.ToString.ToUpper
                        .AcrMoInd((r * 12) + 8) = qgrdACBuckets.Item("M", r).Value.ToString.ToUpper
                        .AcrMoInd((r * 12) + 9) = qgrdACBuckets.Item(_GRD_A2_NAME, r).Value.ToString.ToUpper
                        .AcrMoInd((r * 12) + 10) = qgrdACBuckets.Item(_GRD_M2_NAME, r).Value.ToString.ToUpper
                        .AcrMoInd((r * 12) + 11) = qgrdACBuckets.Item(_GRD_J3_NAME, r).Value.ToString.ToUpper
                    Next z
                    .AcrWorkCal(r) = qgrdACBuckets(_GRD_WORK_CAL_NAME, r).Value.ToString
                    ' After padding, an empty cell becomes "00" and saves as 0 instead of
                    ' throwing. A value such as "7" becomes "07", which CInt reads as 7.
                    .AcrWorkDay(r * 2) = CInt(qgrdACBuckets(_GRD_WORK_CAL2_NAME, r).Value.ToString.PadLeft(2, "0"))
                    .AcrWorkDay((r * 2) + 1) = CInt(qgrdACBuckets(_GRD_WORK_CAL3_NAME, r).Value.ToString.PadLeft(2, "0"))
                    .AcrOverflow(r) = qgrdACBuckets(_GRD_OVERFLOW_NAME, r).Value.ToString
                Next r

            End With

            ' The delete flag overrides the add-or-update choice made from Mode.
            If Mode = MODE_ADDNEW Then
                opt = MFOption.MF_OPTION_ADD

            Else
                opt = MFOption.MF_OPTION_UPDATE
            End If

            If _boofromDelete = True Then
                opt = MFOption.MF_OPTION_DELETE
            End If
            ' The security ID is right-padded with spaces to four characters, and the district and
            ' fiscal year are left-padded with zeros, so "5" becomes "05". The code is the leave
            ' group and service years joined by a dash.
            Dim rec = New ComplexMasterFileData() With {
                .mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " "c),
                .mstrDistrict = UserDiNo.PadLeft(2, "0"),
                .mstrFY = UserYear.PadLeft(2, "0"),
                .code = CType(cboLeaveGroups.SelectedValue, String) & "-" & CType(cboServiceYears.SelectedValue, String)
            }
            rec.MFKey = rec.mstrDistrict & CType(cboLeaveGroups.SelectedValue, String) & "-" & CType(cboServiceYears.SelectedValue, String)

            ' The rules are serialized in the format reported by the socket proxy's server data
            ' type.
            rec.mstrRecordToSave = _ACRules.AsString(_MySocketProxy.ServerDataType)
            If Not rec.SaveRecord(opt, MasterFile, Me) Then
                Cursor = Cursors.Default
                Return False
            End If

            ' Mode is checked before the delete flag, so a delete in add mode would still report
            ' "Add complete."
            If Mode = MODE_ADDNEW Then
                DisplayMessage("Add complete.")
            ElseIf _boofromDelete = True Then
                DisplayMessage("Delete complete.")
            Else
                DisplayMessage("Update complete.")
            End If
            ' Dirty is cleared only after a successful save, so the next navigation does not ask
            ' to abandon changes.
            Dirty = False
            Cursor = Cursors.Default
            Return True

        Catch ex As Exception

            ' Any exception, including a CDbl conversion failure, is shown in the message area,
            ' and the method returns False.
            DisplayMessage(ex.Message)
            Cursor = Cursors.Default
            Return False
        End Try
    End Function


#End Region


End Class
