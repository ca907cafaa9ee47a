' Handles the form's toolbar, menu and sibling-combo events: day-colour dropdowns, month jumps on
' the calendar, save, delete, clear, exit, print, record navigation and the calendar's label
' display. Nearly every handler shares one re-entry guard: it returns at once if the form's cursor
' is already the wait cursor, sets the wait cursor itself, and restores the default cursor in
' Finally, so a handler reached while another is running does nothing. Record navigation asks
' EntryPoint._mainForm for a code, selects that code in cboSiblings and then calls
' GetComplicatedMasterFileRecord, with _FormLoading raised so the combo's own SelectedIndexChanged
' handler does not act a second time. Exceptions inside these handlers are caught and discarded.
Imports TELTANORSystem.Databases.PERPAY

Partial Public Class frmWCMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Private Declarations"
#End Region

#Region "Controls"
#End Region

#Region "Control Events for Toolstrip"
    ''' <summary>
    ''' Runs each time the colour dropdown opens, so the seven day-type buttons show the brushes
    ''' currently held in uctlCalendar1.DaysDefinitions rather than fixed colours. Only a
    ''' SolidColorBrush is passed to WPFBrushToColor; any other brush type leaves that button's
    ''' colour unchanged. Codes outside the seven cases are ignored, and if a code appears twice the
    ''' later definition wins because it is assigned last.
    ''' </summary>
    Private Sub tsbSelectColor_DropDownOpening(sender As Object, e As EventArgs) Handles tsbSelectColor.DropDownOpening
        ' An exception part-way through the loop is swallowed, so buttons already updated keep
        ' their new colour and the remaining ones keep their old colour.
        Try
            For Each Day As uctlMonthView.DaysDefinition In uctlCalendar1.DaysDefinitions
                Select Case Day.Code
                    Case "RW"
                        Dim SCB = TryCast(Day.Brush, System.Windows.Media.SolidColorBrush)
                        If SCB IsNot Nothing Then tsbRW.BackColor = WPFBrushToColor(SCB)
                    Case "NW"
                        Dim SCB = TryCast(Day.Brush, System.Windows.Media.SolidColorBrush)
                        If SCB IsNot Nothing Then tsbNW.BackColor = WPFBrushToColor(SCB)
                    Case "SN"
                        Dim SCB = TryCast(Day.Brush, System.Windows.Media.SolidColorBrush)
                        If SCB IsNot Nothing Then tsbSN.BackColor = WPFBrushToColor(SCB)
                    Case "HW"
                        Dim SCB = TryCast(Day.Brush, System.Windows.Media.SolidColorBrush)
                        If SCB IsNot Nothing Then tsbHW.BackColor = WPFBrushToColor(SCB)
                    Case "PH"
                        Dim SCB = TryCast(Day.Brush, System.Windows.Media.SolidColorBrush)
                        If SCB IsNot Nothing Then tsbPH.BackColor = WPFBrushToColor(SCB)
                    Case "QW"
                        Dim SCB = TryCast(Day.Brush, System.Windows.Media.SolidColorBrush)
                        If SCB IsNot Nothing Then tsbQW.BackColor = WPFBrushToColor(SCB)
                    Case "PV"
                        Dim SCB = TryCast(Day.Brush, System.Windows.Media.SolidColorBrush)
                        If SCB IsNot Nothing Then tsbPV.BackColor = WPFBrushToColor(SCB)
                End Select
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Same refresh as the select-colour dropdown, applied to the edit buttons; both read the same
    ''' DaysDefinitions, so a code shows the same colour in both dropdowns after each opens.
    ''' </summary>
    Private Sub tsb4EditColor_DropDownOpening(sender As Object, e As EventArgs) Handles tsb4EditColor.DropDownOpening
        Try
            For Each Day As uctlMonthView.DaysDefinition In uctlCalendar1.DaysDefinitions
                Select Case Day.Code
                    Case "RW"
                        Dim SCB = TryCast(Day.Brush, System.Windows.Media.SolidColorBrush)
                        If SCB IsNot Nothing Then tsbEditRW.BackColor = WPFBrushToColor(SCB)
                    Case "NW"
                        Dim SCB = TryCast(Day.Brush, System.Windows.Media.SolidColorBrush)
                        If SCB IsNot Nothing Then tsbEditNW.BackColor = WPFBrushToColor(SCB)
                    Case "SN"
                        Dim SCB = TryCast(Day.Brush, System.Windows.Media.SolidColorBrush)
                        If SCB IsNot Nothing Then tsbEditSN.BackColor = WPFBrushToColor(SCB)
                    Case "HW"
                        Dim SCB = TryCast(Day.Brush, System.Windows.Media.SolidColorBrush)
                        If SCB IsNot Nothing Then tsbEditHW.BackColor = WPFBrushToColor(SCB)
                    Case "PH"
                        Dim SCB = TryCast(Day.Brush, System.Windows.Media.SolidColorBrush)
                        If SCB IsNot Nothing Then tsbEditPH.BackColor = WPFBrushToColor(SCB)
                    Case "QW"
                        Dim SCB = TryCast(Day.Brush, System.Windows.Media.SolidColorBrush)
                        If SCB IsNot Nothing Then tsbEditQW.BackColor = WPFBrushToColor(SCB)
                    Case "PV"
                        Dim SCB = TryCast(Day.Brush, System.Windows.Media.SolidColorBrush)
                        If SCB IsNot Nothing Then tsbEditPV.BackColor = WPFBrushToColor(SCB)
                End Select
            Next
        Catch
        End Try
    End Sub

    Private Sub tsbMergeHolidays_Click(sender As Object, e As EventArgs) Handles tsbMergeHolidays.Click
        ' Unlike the colour dropdowns, this and the handlers below use the wait-cursor guard, so a
        ' second trigger while MarkHolidays is still running returns without merging again.
        If Me.Cursor Is Cursors.WaitCursor Then Return
        Try
            Me.Cursor = Cursors.WaitCursor

            MarkHolidays()

            ' Dirty is set only after MarkHolidays returns normally, so a merge that raises does
            ' not mark the form as changed.
            Dirty = True
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region
#Region "Toolstrip menu events"
    Private Sub mnuJan_Click(sender As Object, e As EventArgs) Handles mnuJan.Click
        If Me.Cursor Is Cursors.WaitCursor Then Return
        Try
            Me.Cursor = Cursors.WaitCursor
            ' January to June pass the work calendar's Year as it stands.
            uctlCalendar1.GoToMonth(GetYearForMonth("1", _WorkCalendar.Year))
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub mnuFeb_Click(sender As Object, e As EventArgs) Handles mnuFeb.Click
        If Me.Cursor Is Cursors.WaitCursor Then Return
        Try
            Me.Cursor = Cursors.WaitCursor
            uctlCalendar1.GoToMonth(GetYearForMonth("2", _WorkCalendar.Year))
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub mnuMar_Click(sender As Object, e As EventArgs) Handles mnuMar.Click
        If Me.Cursor Is Cursors.WaitCursor Then Return
        Try
            Me.Cursor = Cursors.WaitCursor
            uctlCalendar1.GoToMonth(GetYearForMonth("3", _WorkCalendar.Year))
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub mnuApr_Click(sender As Object, e As EventArgs) Handles mnuApr.Click
        If Me.Cursor Is Cursors.WaitCursor Then Return
        Try
            Me.Cursor = Cursors.WaitCursor
            uctlCalendar1.GoToMonth(GetYearForMonth("4", _WorkCalendar.Year))
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub mnuMay_Click(sender As Object, e As EventArgs) Handles mnuMay.Click
        If Me.Cursor Is Cursors.WaitCursor Then Return
        Try
            Me.Cursor = Cursors.WaitCursor
            uctlCalendar1.GoToMonth(GetYearForMonth("5", _WorkCalendar.Year))
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub mnuJun_Click(sender As Object, e As EventArgs) Handles mnuJun.Click
        If Me.Cursor Is Cursors.WaitCursor Then Return
        Try
            Me.Cursor = Cursors.WaitCursor
            uctlCalendar1.GoToMonth(GetYearForMonth("6", _WorkCalendar.Year))
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub mnuJul_Click(sender As Object, e As EventArgs) Handles mnuJul.Click
        If Me.Cursor Is Cursors.WaitCursor Then Return
        Try
            Me.Cursor = Cursors.WaitCursor
            ' July to December pass one less than _WorkCalendar.Year, so for a Year of N, July
            ' uses N-1 while January uses N. CInt raises if Year is not numeric; the Catch then
            ' discards it and the calendar does not move.
            uctlCalendar1.GoToMonth(GetYearForMonth("7", (CInt(_WorkCalendar.Year) - 1).ToString))
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub mnuAug_Click(sender As Object, e As EventArgs) Handles mnuAug.Click
        If Me.Cursor Is Cursors.WaitCursor Then Return
        Try
            Me.Cursor = Cursors.WaitCursor
            uctlCalendar1.GoToMonth(GetYearForMonth("8", (CInt(_WorkCalendar.Year) - 1).ToString))
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub mnuSep_Click(sender As Object, e As EventArgs) Handles mnuSep.Click
        If Me.Cursor Is Cursors.WaitCursor Then Return
        Try
            Me.Cursor = Cursors.WaitCursor
            uctlCalendar1.GoToMonth(GetYearForMonth("9", (CInt(_WorkCalendar.Year) - 1).ToString))
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub mnuOct_Click(sender As Object, e As EventArgs) Handles mnuOct.Click
        If Me.Cursor Is Cursors.WaitCursor Then Return
        Try
            Me.Cursor = Cursors.WaitCursor
            uctlCalendar1.GoToMonth(GetYearForMonth("10", (CInt(_WorkCalendar.Year) - 1).ToString))
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub mnuNov_Click(sender As Object, e As EventArgs) Handles mnuNov.Click
        If Me.Cursor Is Cursors.WaitCursor Then Return
        Try
            Me.Cursor = Cursors.WaitCursor
            uctlCalendar1.GoToMonth(GetYearForMonth("11", (CInt(_WorkCalendar.Year) - 1).ToString))
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub mnuDec_Click(sender As Object, e As EventArgs) Handles mnuDec.Click
        If Me.Cursor Is Cursors.WaitCursor Then Return
        Try
            Me.Cursor = Cursors.WaitCursor
            uctlCalendar1.GoToMonth(GetYearForMonth("12", (CInt(_WorkCalendar.Year) - 1).ToString))
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region
#Region "Toolstrip control events"
    Private Sub tsbSave_Click(sender As Object, e As EventArgs) Handles tsbSave.Click, mnuSave.Click
        If Me.Cursor Is Cursors.WaitCursor Then Return
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Saving is skipped when Mode is MODE_VIEW, so both the toolbar button and the menu
            ' item do nothing in that mode.
            If Mode <> TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.MODE_VIEW Then
                _IComplicatedMasterFile_DisplayMessage("")
                _Save()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbExit_Click(sender As Object, e As EventArgs) Handles tsbExit.Click, mnuExit.Click
        If Me.Cursor Is Cursors.WaitCursor Then Return
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.Close()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbClear_Click(sender As Object, e As EventArgs) Handles tsbClear.Click, mnuClear.Click
        If Me.Cursor Is Cursors.WaitCursor Then Return
        Try
            Me.Cursor = Cursors.WaitCursor
            ClearScreen()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles tsbDelete.Click, mnuDelete.Click
        If Me.Cursor Is Cursors.WaitCursor Then Return
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Set before _Save so that this call runs as a delete.
            _boofromDelete = True
            ' CBool turns the _Save result into a success flag. Exit Sub inside Try still runs
            ' Finally, so the cursor and _boofromDelete are reset even when the delete reports
            ' failure.
            If Not CBool(_Save()) Then Exit Sub
            ' Cleared so the record just removed does not count as an unsaved change when the form
            ' closes. If the delete fails, these two lines are skipped and the form stays open with
            ' its message.
            Me.Dirty = False
            Me.Close()
        Catch ex As Exception
        Finally
            ' Reset in Finally so a later Save click runs as a normal save, whether the delete
            ' succeeded, failed or raised.
            _boofromDelete = False
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbFirst_Click(sender As Object, e As EventArgs) Handles tsbFirst.Click, mnuFirst.Click
        If Me.Cursor Is Cursors.WaitCursor Then Return
        Try
            Me.Cursor = Cursors.WaitCursor
            ' A confirmation is asked only in update mode with unsaved changes; in add or view
            ' mode the move goes ahead without a prompt. Answering No exits before any navigation,
            ' leaving the current record and combo selection as they were.
            If Me.Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.MODE_UPDATE Then
                'Seems a weird place to handle this but the selected index change check handles a bunch of stuff behind this and we have already checked
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If

            ' Raised before cboSiblings.SelectedValue is assigned, so the SelectedIndexChanged
            ' handler exits at once instead of repositioning the main form and loading the record
            ' itself.
            _FormLoading = True
            ' The main form supplies the code of the row to show; a blank code leaves the combo
            ' and the loaded record untouched.
            Dim code As String = EntryPoint._mainForm.GoToFirstRow(1)
            If code.Trim <> "" Then
                cboSiblings.SelectedValue = code
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            ' Cleared only after GetComplicatedMasterFileRecord has run, so any combo change
            ' raised during the load is also ignored by the combo handler.
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbPrevious_Click(sender As Object, e As EventArgs) Handles tsbPrevious.Click, mnuPrevious.Click
        If Me.Cursor Is Cursors.WaitCursor Then Return
        Try
            Me.Cursor = Cursors.WaitCursor
            If Me.Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.MODE_UPDATE Then
                'Seems a weird place to handle this but the selected index change check handles a bunch of stuff behind this and we have already checked
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If

            _FormLoading = True
            ' Same flow as tsbFirst_Click, with GoToPreviousRow as the source of the code.
            Dim code As String = EntryPoint._mainForm.GoToPreviousRow(1)
            If code.Trim <> "" Then
                cboSiblings.SelectedValue = code
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbNext_Click(sender As Object, e As EventArgs) Handles tsbNext.Click, mnuNext.Click
        If Me.Cursor Is Cursors.WaitCursor Then Return
        Try
            Me.Cursor = Cursors.WaitCursor
            If Me.Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.MODE_UPDATE Then
                'Seems a weird place to handle this but the selected index change check handles a bunch of stuff behind this and we have already checked
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If

            _FormLoading = True
            ' Same flow as tsbFirst_Click, with GoToNextRow as the source of the code.
            Dim code As String = EntryPoint._mainForm.GoToNextRow(1)
            If code.Trim <> "" Then
                cboSiblings.SelectedValue = code
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbLast_Click(sender As Object, e As EventArgs) Handles tsbLast.Click, mnuLast.Click
        If Me.Cursor Is Cursors.WaitCursor Then Return
        Try
            Me.Cursor = Cursors.WaitCursor
            If Me.Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.MODE_UPDATE Then
                'Seems a weird place to handle this but the selected index change check handles a bunch of stuff behind this and we have already checked
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If

            _FormLoading = True
            ' Same flow as tsbFirst_Click, with GoToLastRow as the source of the code.
            Dim code As String = EntryPoint._mainForm.GoToLastRow(1)
            If code.Trim <> "" Then
                cboSiblings.SelectedValue = code
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbPrintScreen_Click(sender As Object, e As EventArgs) Handles tsbPrintScreen.Click, mnuPrintScreen.Click

        If Me.Cursor Is Cursors.WaitCursor Then Return
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Prints this form through the shared form printer, under the same wait-cursor guard
            ' as the other toolbar actions.
            TELTANORSystem.TELTANORNetBase.TELTANORFormPrinter.PrintForm(Me, True, True)
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region
#Region "Menu Events"
    Private Sub mnuCode_Click(sender As Object, e As EventArgs) Handles mnuCode.Click

        If Me.Cursor Is Cursors.WaitCursor Then Return
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The three display options are kept mutually exclusive by hand: each handler checks
            ' its own item, unchecks the other two, and only then sets
            ' uctlCalendar1.DisplayOption.
            mnuCode.Checked = True
            mnuName.Checked = False
            mnuNone.Checked = False
            uctlCalendar1.DisplayOption = uctlMonthView.DisplayOptions.Code
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub mnuName_Click(sender As Object, e As EventArgs) Handles mnuName.Click
        If Me.Cursor Is Cursors.WaitCursor Then Return
        Try
            Me.Cursor = Cursors.WaitCursor
            mnuCode.Checked = False
            mnuName.Checked = True
            mnuNone.Checked = False
            ' Same pattern as mnuCode_Click, selecting the Name display.
            uctlCalendar1.DisplayOption = uctlMonthView.DisplayOptions.Name
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub mnuNone_Click(sender As Object, e As EventArgs) Handles mnuNone.Click
        If Me.Cursor Is Cursors.WaitCursor Then Return
        Try
            Me.Cursor = Cursors.WaitCursor
            mnuCode.Checked = False
            mnuName.Checked = False
            mnuNone.Checked = True
            ' Same pattern as mnuCode_Click, selecting no label on the calendar days.
            uctlCalendar1.DisplayOption = uctlMonthView.DisplayOptions.None
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Loads the record for a code the user picks in cboSiblings. Selections made by the navigation
    ''' buttons are skipped through _FormLoading, which is checked before the cursor changes; in add
    ''' mode a pick loads nothing.
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSiblings.SelectedIndexChanged
        If Me.Cursor Is Cursors.WaitCursor Then Return
        Try
            If _FormLoading Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            If Me.Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.MODE_ADD Then
                Exit Sub
            ElseIf Me.Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.MODE_UPDATE Then
                'Seems a weird place to handle this but the selected index change check handles a bunch of stuff behind this and we have already checked
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If

            ' Here the order is the reverse of the toolbar buttons: the combo supplies the code
            ' and the main form is moved to that code's row before the record is loaded. A
            ' SelectedValue of Nothing raises in ToString and is discarded by the Catch, so
            ' nothing is loaded.
            EntryPoint._mainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString, 1)
            GetComplicatedMasterFileRecord()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


End Class
