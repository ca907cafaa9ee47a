Imports TELTANORSystem
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.Databases.PERPAY

Partial Public Class frmDAPMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Save/Load"
    ''' <summary>
    ''' The checks run in a fixed order and stop at the first failure. Each failure shows the
    ''' message in the status area and in a dialog, and usually focuses the offending control. True
    ''' is returned only when every check passes. As a side effect, blank FTE, FTE Multiplier,
    ''' Days/Year and Days/Week fields are given default values.
    ''' </summary>
    Private Function ValidSaveData() As Boolean
        ' The function's own name is set to False first, so any path that leaves without an
        ' explicit Return still reports failure. In practice every check below uses Return, and
        ' success comes only from the final Return True at the bottom.
        ValidSaveData = False

        ' The position number checks run only when Mode equals DATA_MODE_ADD. Any other mode value
        ' skips this whole block and goes straight to the overlap check, so the position entered
        ' on an existing record is never re-tested here.
        If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_MODE_ADD Then
            ' In add mode with the odometer in use and not overridden, *AUTO* skips both the
            ' numeric and the duplicate check. Any other entry, and every add without the
            ' odometer, must be numeric and not already exist. Edit mode does no position number
            ' checks.
            If (_UseOdometer) And (Not _OverrideOdometer) Then

                'Checks if user wants to assign an automatic position number.
                If txtPosition.Text = "*AUTO*" Then
                Else
                    ' IsNumeric rejects empty text, so a blank position box gets the "must be
                    ' entered" message without a separate blank test. Text such as ABC is rejected
                    ' the same way. Numeric text of any form, including a decimal or a signed
                    ' value, passes this step.
                    If Not IsNumeric(txtPosition.Text) Then
                        DisplayMessage("A position number must be entered.")
                        MessageBox.Show("A position number must be entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False
                    End If
                    ' The duplicate lookup runs only after the text has passed IsNumeric.
                    ' IsDuplicatePosition is therefore never reached from this branch with
                    ' non-numeric text, and a blank entry stops at the first message.
                    If IsDuplicatePosition() Then
                        DisplayMessage("The position number entered already exists.")
                        MessageBox.Show("The position number entered already exists.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False
                    End If
                End If
            Else
                ' This branch covers two cases: the odometer is not in use, or it is in use but
                ' overridden. In both, *AUTO* gets no special meaning, so it fails IsNumeric like
                ' any other non-numeric entry.
                If Not IsNumeric(txtPosition.Text) Then
                    DisplayMessage("A position number must be entered.")
                    MessageBox.Show("A position number must be entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If

                ' Same order as the odometer branch: the number must first be numeric, then it
                ' must not already exist. The two messages let the user tell a bad entry apart
                ' from a taken number.
                If IsDuplicatePosition() Then
                    DisplayMessage("The position number entered already exists.")
                    MessageBox.Show("The position number entered already exists.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            End If
        End If

        ' The overlap limit applies only when the POSOLAP security is enabled. For example, with
        ' MaximumDays 30, an entry of 31 is rejected and 30 is accepted. A blank entry is not
        ' checked.
        If _USERSEC_POSOLAP.OverlapEnabled Then
            ' CInt throws on text it cannot read, and the empty Catch swallows that, so an
            ' unreadable overlap entry passes this step with no message. CInt also rounds to a
            ' whole number first. With MaximumDays 30, an entry of 30.4 becomes 30 and passes,
            ' while 30.6 becomes 31 and is rejected.
            Try
                If txtMaxOverlap.Text.Trim <> "" Then
                    If CInt(txtMaxOverlap.Text) > _USERSEC_POSOLAP.MaximumDays Then
                        ' The limit is taken from MaximumDays when the message is built, so the
                        ' user always sees the same maximum that the comparison used.
                        DisplayMessage("The Maximum Overlap exceeds the allowed value from the POSOLAP USERSEC. (Max Value = " & _USERSEC_POSOLAP.MaximumDays.ToString & ")")
                        MessageBox.Show("The Maximum Overlap exceeds the allowed value from the POSOLAP USERSEC. (Max Value = " & _USERSEC_POSOLAP.MaximumDays.ToString & ")", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        ' Focus is set after the dialog closes, so the cursor returns to the
                        ' overlap box once the user dismisses the message.
                        txtMaxOverlap.Focus()
                        Return False
                    End If
                End If
            Catch ex As Exception
            End Try
        End If

        ' Because of Trim, an abbreviation made only of spaces counts as blank. No length or
        ' content rule is applied beyond that.
        If txtAbbr.Text.Trim = "" Then
            DisplayMessage("An Abbreviation must be entered.")
            MessageBox.Show("An Abbreviation must be entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtAbbr.Focus()
            Return False
        End If

        Dim strJob As String
        strJob = ""
        Try
            ' If GetSelectedValue throws, strJob keeps its starting value of empty text. A failed
            ' read and a combo with no selection therefore give the same "must be entered"
            ' message.
            strJob = GetSelectedValue(cboJobCode)
        Catch ex As Exception
        End Try
        If strJob.Trim = "" Then
            DisplayMessage("A Job Code must be entered.")
            MessageBox.Show("A Job Code must be entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            cboJobCode.Focus()
            Return False
        End If

        Dim strLocation As String
        strLocation = ""
        Try
            ' This uses the same pattern as the job code. The location read is independent of the
            ' job code read, and a failure here is reported only after the job code has already
            ' passed.
            strLocation = GetSelectedValue(cboLocation)
        Catch ex As Exception
        End Try
        If strLocation.Trim = "" Then
            DisplayMessage("A Work Location must be entered.")
            MessageBox.Show("A Work Location must be entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            cboLocation.Focus()
            Return False
        End If

        ' All three placement values start empty, so a property that throws when read counts as
        ' blank. For example, if SalarySchedule cannot be read, the schedule is empty, which is
        ' not 00, so the range and step checks below still run and the range check will fail.
        Dim strPlacementSchedule As String = ""
        Dim strPlacementRange As String = ""
        Dim strPlacementStep As String = ""

        Try
            strPlacementSchedule = Placement1.SalarySchedule
        Catch ex As Exception

        End Try
        Try
            strPlacementRange = Placement1.Range
        Catch ex As Exception

        End Try
        Try
            strPlacementStep = Placement1.Step
        Catch ex As Exception

        End Try

        ' A schedule of 00 means no placement, so range and step are required only when some other
        ' schedule is present.
        If strPlacementSchedule.Trim <> "00" Then
            ' The range only has to be non-blank after trimming. Its value is not checked against
            ' the schedule here.
            If strPlacementRange.Trim = "" Then
                DisplayMessage("You must enter a range for the schedule entered in Placement.")
                MessageBox.Show("You must enter a range for the schedule entered in Placement.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Placement1.Focus()
                Return False
            End If

            ' A step of 00 counts as no step.
            If strPlacementStep.Trim = "00" Then
                ' The step test looks only for the literal 00. A step left empty passes this test
                ' and is judged only by ValidateStep below.
                DisplayMessage("You must enter a step for the schedule entered in Placement.")
                MessageBox.Show("You must enter a step for the schedule entered in Placement.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                Placement1.Focus()

                Return False
            End If

            ' The result comes from Placement1.ValidateStep. It is given the step read again from
            ' Placement1, not strPlacementStep, together with the calculate flag's SelectedValue
            ' text. This runs only after the 00 test above has passed.
            If Placement1.ValidateStep(Placement1.Step, cboCalculateFlag.SelectedValue.ToString) = False Then
                DisplayMessage("Invalid step for the schedule entered in Placement (The step must be a non zero amount when the calculate flag is C or E).")
                MessageBox.Show("Invalid step for the schedule entered in Placement (The step must be a non zero amount when the calculate flag is C or E).", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                Placement1.Focus()

                Return False
            End If
        End If

        Dim strWorkCalendar As String
        strWorkCalendar = ""
        Try
            ' The work calendar follows the same read pattern as the other combos. A read that
            ' throws leaves the value empty, and the user is asked for a valid calendar.
            strWorkCalendar = GetSelectedValue(cboWorkCalendar)
        Catch ex As Exception
        End Try
        If strWorkCalendar.Trim = "" Then
            DisplayMessage("A valid Work Calendar must be entered.")
            MessageBox.Show("A valid Work Calendar must be entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            cboWorkCalendar.Focus()
            Return False
        End If

        Dim strCalculateFlag As String
        strCalculateFlag = ""
        Try
            ' The flag is read after the placement checks, so strPlacementSchedule already holds
            ' its value when the two are compared below. That comparison uses the schedule text as
            ' read, without Trim.
            strCalculateFlag = GetSelectedValue(cboCalculateFlag)
        Catch ex As Exception
        End Try

        ' Any non-empty calculate flag requires a placement, not only E or C.
        If strCalculateFlag.Trim <> "" AndAlso strPlacementSchedule = "00" Then
            DisplayMessage("If the calculate flag is E or C, a placement is required.")
            MessageBox.Show("If the calculate flag is E or C, a placement is required.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            cboCalculateFlag.Focus()
            Return False
        End If

        ' ZERO_DATE is the picker's no-entry value, so this rejects a missing Start Date. Every
        ' later date comparison against the Start Date relies on it being set at this point.
        If dtpPosStart.DateOnScreen = TELTANORDateTimePicker2.ZERO_DATE Then
            DisplayMessage("A valid Start Date must be entered.")
            MessageBox.Show("A valid Start Date must be entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Date pickers are focused through FocusDateControl rather than a direct Focus call,
            ' and the same is done for every date field below.
            FocusDateControl(dtpPosStart)
            Return False
        End If
        ' dtFrom is also the reference date for the percentage total below. dtTo is the upper
        ' limit for the Start Date.
        Dim dtFrom As DateTime = GetSoftwareDateGL(_CurrentYear2Digits)
        Dim dtTo As DateTime = GlobalSoftwareDateTo

        ' Only the upper bound is enforced for the Start Date; a start before the fiscal year is
        ' accepted. With DateWarning set, the user may confirm and continue.
        If dtpPosStart.DateOnScreen > dtTo Then
            ' With DateWarning off, a late Start Date is a hard stop shown with the error icon.
            ' With it on, the user gets an OK/Cancel question instead.
            If Not _USERSEC_PP0020.DateWarning Then
                DisplayMessage("The Start Date must not be later than the end of fiscal year " & _CurrentYear2Digits & ".")
                MessageBox.Show("The Start Date must not be later than the end of fiscal year " & _CurrentYear2Digits & ".", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                FocusDateControl(dtpPosStart)
                Return False
            Else
                ' Only Cancel stops the save. Closing the OK/Cancel box without choosing also
                ' returns Cancel. Choosing OK lets validation continue with the late date in
                ' place.
                If MessageBox.Show("The Start Date is later than the end of fiscal year " & _CurrentYear2Digits & "." & vbCrLf & "Save anyway?",
                        TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName,
                        MessageBoxButtons.OKCancel,
                        MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Cancel Then
                    ' After a Cancel, only the status area message is shown, with no second
                    ' dialog, because the user has just answered one.
                    DisplayMessage("The Start Date is later than the end of fiscal year " & _CurrentYear2Digits & ".")
                    FocusDateControl(dtpPosStart)
                    Return False
                End If
            End If
        End If

        ' When a board approval date is set, it must not be after the Start Date unless
        ' AnyBoardDate is set. Equal dates pass. Focus goes to the approval date, not the start
        ' date.
        If dtpBoardApprDate.DateOnScreen <> TELTANORDateTimePicker2.ZERO_DATE Then
            ' The Start Date is known to be set here because of the required check above, so the
            ' comparison is always against a real date. AnyBoardDate switches this rule off
            ' completely.
            If Not (_USERSEC_PP0020.AnyBoardDate) AndAlso (dtpBoardApprDate.DateOnScreen > dtpPosStart.DateOnScreen) Then
                DisplayMessage("Invalid Start Date, cannot be less than the Board Approval date.")
                MessageBox.Show("Invalid Start Date, cannot be less than the Board Approval date.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                FocusDateControl(dtpBoardApprDate)
                Return False
            End If
        End If

        '******************** EndDate Validation
        If dtpPosEnd.DateOnScreen <> TELTANORDateTimePicker2.ZERO_DATE Then
            ' The End Date must be strictly after the Start Date; the same day is rejected.
            If dtpPosEnd.DateOnScreen <= dtpPosStart.DateOnScreen Then
                ' Because the Start Date is already set, any End Date entered is compared against
                ' a real date. For example, with the same day in both fields the save is refused.
                DisplayMessage("The End Date must be greater than the Start Date.")
                MessageBox.Show("The End Date must be greater than the Start Date.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                FocusDateControl(dtpPosEnd)
                Return False
            Else
                ' An End Date outside the fiscal year either blocks the save or, with DateWarning
                ' set, asks the user to confirm.
                If Not IsDateInFiscalYear(_CurrentYear2Digits, dtpPosEnd.DateOnScreen) Then
                    ' The same DateWarning setting that governs the Start Date decides here
                    ' whether an out-of-year End Date is an error or a confirmable warning.
                    If Not _USERSEC_PP0020.DateWarning Then
                        DisplayMessage("The End Date must be within fiscal year " & _CurrentYear2Digits & ".")
                        MessageBox.Show("The End Date must be within fiscal year " & _CurrentYear2Digits & ".", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        FocusDateControl(dtpPosEnd)
                        Return False
                    Else
                        ' As with the Start Date, only Cancel or closing the box stops the save.
                        ' OK accepts the out-of-year End Date.
                        If MessageBox.Show("The End Date is not within fiscal year " & _CurrentYear2Digits & "." & vbCrLf & "Save anyway?",
                            TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName,
                            MessageBoxButtons.OKCancel,
                            MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Cancel Then

                            DisplayMessage("The End Date is not within fiscal year " & _CurrentYear2Digits & ".")
                            FocusDateControl(dtpPosEnd)
                            Return False

                        End If
                    End If
                End If
            End If
        End If

        ' The dates are compared only when both are entered. The close date must be strictly
        ' later, so the same day is rejected.
        If dtpAppOpen.DateOnScreen <> TELTANORDateTimePicker2.ZERO_DATE AndAlso dtpAppClose.DateOnScreen <> TELTANORDateTimePicker2.ZERO_DATE Then
            If dtpAppOpen.DateOnScreen >= dtpAppClose.DateOnScreen Then
                DisplayMessage("The Application Close Date must be greater than the Open Date.")
                MessageBox.Show("The Application Close Date must be greater than the Open Date.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Focus goes to the open date even though the message names the close date.
                FocusDateControl(dtpAppOpen)
                Return False
            End If
        End If


        ' A blank FTE is stored as 1.0000. Only the upper bound of 1 is checked here. Text that
        ' CDbl cannot read stays 0 and passes.
        If txtFTE.Text.Trim = "" Then
            txtFTE.ClipText = "1.0000"
        Else
            Dim dblValue As Double = 0
            Try
                dblValue = CDbl(txtFTE.Text)
            Catch ex As Exception
            End Try
            ' The test is strictly greater than, so an entry of exactly 1.0000 passes and 1.0001
            ' is rejected. A negative FTE is not caught by this test.
            If dblValue > 1.0 Then
                DisplayMessage("FTE cannot be greater than 1.0000.")
                MessageBox.Show("FTE cannot be greater than 1.0000.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtFTE.Focus()
                Return False
            End If
        End If

        ''''fte multiplier validation''''
        If txtFTEMultiplier.Text.Trim = "" Then
            ' A blank multiplier becomes .0000. If the multiplier is enabled, that value later
            ' fails the check that it must be greater than zero.
            txtFTEMultiplier.Text = ".0000"
        Else
            Dim dblValue As Double = 0
            Try
                dblValue = CDbl(txtFTEMultiplier.Text)
            Catch ex As Exception
            End Try
            ' 999.9999 itself passes and 1000 is rejected. Text that cannot be read stays 0 here,
            ' and is judged later by the multiplier-enabled check.
            If dblValue > 999.9999 Then
                DisplayMessage("FTE Multiplier cannot be greater than 999.9999.")
                MessageBox.Show("FTE Multiplier cannot be greater than 999.9999.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtFTEMultiplier.Focus()
                Return False
            End If
        End If

        ' Unlike the other amounts, a blank Months/Year is left blank and is given no default.
        If txtMonthYear.Text.Trim <> "" Then
            Dim dblValue As Double = 0
            Try
                dblValue = CDbl(txtMonthYear.Text)
            Catch ex As Exception
            End Try
            ' 12 passes and 12.5 is rejected. There is no lower bound, and text that cannot be
            ' read stays 0 and passes.
            If dblValue > 12 Then
                DisplayMessage("The Months/Year cannot be greater than 12.")
                MessageBox.Show("The Months/Year cannot be greater than 12.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtMonthYear.Focus()
                Return False
            End If
        End If

        If txtDaysYear.Text.Trim = "" Then
            ' A blank Days/Year becomes 0. The limit of 366 allows for a leap year.
            txtDaysYear.ClipText = "0"
        Else
            Dim dblValue As Double = 0
            Try
                dblValue = CDbl(txtDaysYear.Text)
            Catch ex As Exception

            End Try
            ' 366 passes and 367 is rejected. A value of 0, including the default written for a
            ' blank field, passes.
            If dblValue > 366 Then
                DisplayMessage("The Days/Year cannot be greater than 366.")
                MessageBox.Show("The Days/Year cannot be greater than 366.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtDaysYear.Focus()
                Return False
            End If
        End If

        If txtDaysWeek.Text.Trim = "" Then
            ' A blank Days/Week becomes 5.
            txtDaysWeek.ClipText = "5"
        Else
            Dim dblValue As Double = 0
            Try
                dblValue = CDbl(txtDaysWeek.Text)
            Catch ex As Exception
            End Try
            ' 7 passes and 7.5 is rejected. The default of 5 given to a blank field is never
            ' tested against this limit.
            If dblValue > 7 Then
                DisplayMessage("The Days/Week cannot be greater than 7.")
                MessageBox.Show("The Days/Week cannot be greater than 7.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtDaysWeek.Focus()
                Return False
            End If
        End If

        'Credentials validation
        Dim stCredentials1 As String
        Dim stCredentials2 As String
        Dim stCredentials3 As String

        ' All three start empty, so a combo whose read throws counts as blank. A blank slot can
        ' never be reported as a duplicate.
        stCredentials1 = ""
        stCredentials2 = ""
        stCredentials3 = ""

        Try
            stCredentials1 = GetSelectedValue(cboCredentials1)
        Catch ex As Exception
        End Try

        Try
            stCredentials2 = GetSelectedValue(cboCredentials2)
        Catch ex As Exception
        End Try

        Try
            stCredentials3 = GetSelectedValue(cboCredentials3)
        Catch ex As Exception
        End Try

        ' The three codes are compared pairwise. Blanks are never duplicates, and comparisons use
        ' the untrimmed values. Focus goes to the later slot of the pair.
        If stCredentials1.Trim <> "" Then
            ' Only the first match is reported because of ElseIf. For example, codes A, A, B fail
            ' at slot 2, and A, B, A fail at slot 3. For A, A, A, only slot 2 is reported.
            If stCredentials1 = stCredentials2 Then
                DisplayMessage("Duplicate Credentials are entered.")
                MessageBox.Show("Duplicate Credentials are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboCredentials2.Focus()
                Return False
            ElseIf stCredentials1 = stCredentials3 Then
                DisplayMessage("Duplicate Credentials are entered.")
                MessageBox.Show("Duplicate Credentials are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' When slot 1 matches slot 3 but not slot 2, focus goes to the third combo. The
                ' pair of slots 2 and 3 is left to the test below.
                cboCredentials3.Focus()
                Return False
            End If
        End If

        ' This pair is checked even when slot 1 is blank.
        If stCredentials2.Trim <> "" AndAlso stCredentials2 = stCredentials3 Then
            DisplayMessage("Duplicate Credentials are entered.")
            MessageBox.Show("Duplicate Credentials are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            cboCredentials3.Focus()
            Return False
        End If

        Dim strDegree1 As String
        Dim strDegree2 As String
        Dim strDegree3 As String

        strDegree1 = ""
        strDegree2 = ""
        strDegree3 = ""

        Try
            strDegree1 = GetSelectedValue(cboEdDegree1)
        Catch ex As Exception
        End Try

        Try
            strDegree2 = GetSelectedValue(cboEdDegree2)
        Catch ex As Exception
        End Try

        Try
            strDegree3 = GetSelectedValue(cboEdDegree3)
        Catch ex As Exception
        End Try

        ' Degrees use the same pairwise scheme as credentials, with no special code treated as
        ' blank. For example, degrees X, Y, X fail at the third slot.
        If strDegree1.Trim <> "" Then
            If strDegree1 = strDegree2 Then
                DisplayMessage("Duplicate Degree Types are entered.")
                MessageBox.Show("Duplicate Degree Types are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboEdDegree2.Focus()
                Return False
            ElseIf strDegree1 = strDegree3 Then
                DisplayMessage("Duplicate Degree Types are entered.")
                MessageBox.Show("Duplicate Degree Types are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboEdDegree3.Focus()
                Return False
            End If
        End If

        ' As with credentials, this pair is tested even when the first degree slot is blank. For
        ' example, blank, Z, Z fails at slot 3.
        If strDegree2.Trim <> "" AndAlso strDegree2 = strDegree3 Then
            DisplayMessage("Duplicate Degree Types are entered.")
            MessageBox.Show("Duplicate Degree Types are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            cboEdDegree3.Focus()
            Return False
        End If

        Dim strSubject1 As String
        Dim strSubject2 As String
        Dim strSubject3 As String
        Dim strSubject4 As String
        Dim strSubject5 As String
        Dim strSubject6 As String

        strSubject1 = ""
        strSubject2 = ""
        strSubject3 = ""
        strSubject4 = ""
        strSubject5 = ""
        strSubject6 = ""

        Try
            ' The six subject reads are independent. A failure in one slot leaves only that slot
            ' empty and does not stop the others from being read.
            strSubject1 = GetSelectedValue(cboSubject1)
        Catch ex As Exception
        End Try

        Try
            strSubject2 = GetSelectedValue(cboSubject2)
        Catch ex As Exception
        End Try

        Try
            strSubject3 = GetSelectedValue(cboSubject3)
        Catch ex As Exception
        End Try

        Try
            strSubject4 = GetSelectedValue(cboSubject4)
        Catch ex As Exception
        End Try

        Try
            strSubject5 = GetSelectedValue(cboSubject5)
        Catch ex As Exception
        End Try

        Try
            strSubject6 = GetSelectedValue(cboSubject6)
        Catch ex As Exception
        End Try

        ' 0000 is treated like blank, so several subjects may be 0000 at the same time. The six
        ' slots give 15 pairs, each reported at the later slot.
        If strSubject1.Trim <> "" AndAlso strSubject1.Trim <> "0000" Then
            ' Each outer block fixes one slot and compares it only with the later slots, so every
            ' pair is tested once. For example, 1234 in slots 2 and 5 is missed here and caught in
            ' the slot 2 block, with focus on slot 5.
            If strSubject1 = strSubject2 Then
                DisplayMessage("Duplicate Subjects are entered.")
                MessageBox.Show("Duplicate Subjects are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboSubject2.Focus()
                Return False
            ElseIf strSubject1 = strSubject3 Then
                DisplayMessage("Duplicate Subjects are entered.")
                MessageBox.Show("Duplicate Subjects are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboSubject3.Focus()
                Return False
            ElseIf strSubject1 = strSubject4 Then
                DisplayMessage("Duplicate Subjects are entered.")
                MessageBox.Show("Duplicate Subjects are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboSubject4.Focus()
                Return False
            ElseIf strSubject1 = strSubject5 Then
                DisplayMessage("Duplicate Subjects are entered.")
                MessageBox.Show("Duplicate Subjects are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboSubject5.Focus()
                Return False
            ElseIf strSubject1 = strSubject6 Then
                DisplayMessage("Duplicate Subjects are entered.")
                MessageBox.Show("Duplicate Subjects are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboSubject6.Focus()
                Return False
            End If
        End If

        ' A slot 2 value of 0000 skips this whole block. Slot 2 can then match a later slot only
        ' through the later blocks, and those also skip 0000.
        If strSubject2.Trim <> "" AndAlso strSubject2.Trim <> "0000" Then
            If strSubject2 = strSubject3 Then
                DisplayMessage("Duplicate Subjects are entered.")
                MessageBox.Show("Duplicate Subjects are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboSubject3.Focus()
                Return False
            ElseIf strSubject2 = strSubject4 Then
                DisplayMessage("Duplicate Subjects are entered.")
                MessageBox.Show("Duplicate Subjects are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboSubject4.Focus()
                Return False
            ElseIf strSubject2 = strSubject5 Then
                DisplayMessage("Duplicate Subjects are entered.")
                MessageBox.Show("Duplicate Subjects are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboSubject5.Focus()
                Return False
            ElseIf strSubject2 = strSubject6 Then
                DisplayMessage("Duplicate Subjects are entered.")
                MessageBox.Show("Duplicate Subjects are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboSubject6.Focus()
                Return False
            End If
        End If

        ' Slot 3 is compared with slots 4 to 6. Its pairs with slots 1 and 2 were already covered
        ' by the blocks above.
        If strSubject3.Trim <> "" AndAlso strSubject3.Trim <> "0000" Then
            If strSubject3 = strSubject4 Then
                DisplayMessage("Duplicate Subjects are entered.")
                MessageBox.Show("Duplicate Subjects are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboSubject4.Focus()
                Return False
            ElseIf strSubject3 = strSubject5 Then
                DisplayMessage("Duplicate Subjects are entered.")
                MessageBox.Show("Duplicate Subjects are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboSubject5.Focus()
                Return False
            ElseIf strSubject3 = strSubject6 Then
                DisplayMessage("Duplicate Subjects are entered.")
                MessageBox.Show("Duplicate Subjects are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboSubject6.Focus()
                Return False
            End If
        End If

        ' Slot 4 has two pairs left, with slots 5 and 6.
        If strSubject4.Trim <> "" AndAlso strSubject4.Trim <> "0000" Then
            If strSubject4 = strSubject5 Then
                DisplayMessage("Duplicate Subjects are entered.")
                MessageBox.Show("Duplicate Subjects are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboSubject5.Focus()
                Return False
            ElseIf strSubject4 = strSubject6 Then
                DisplayMessage("Duplicate Subjects are entered.")
                MessageBox.Show("Duplicate Subjects are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboSubject6.Focus()
                Return False
            End If
        End If

        ' The final pair is folded into one condition, with the same blank and 0000 exemptions as
        ' the blocks above.
        If strSubject5.Trim <> "" AndAlso strSubject5.Trim <> "0000" AndAlso strSubject5 = strSubject6 Then
            DisplayMessage("Duplicate Subjects are entered.")
            MessageBox.Show("Duplicate Subjects are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            cboSubject6.Focus()
            Return False
        End If

        Dim strSkill1 As String
        Dim strSkill2 As String
        Dim strSkill3 As String

        strSkill1 = ""
        strSkill2 = ""
        strSkill3 = ""

        Try
            ' Skills use three slots with the same read pattern. A read that throws leaves a blank
            ' that is never treated as a duplicate.
            strSkill1 = GetSelectedValue(cboSkills1)
        Catch ex As Exception
        End Try

        Try
            strSkill2 = GetSelectedValue(cboSkills2)
        Catch ex As Exception
        End Try

        Try
            strSkill3 = GetSelectedValue(cboSkills3)
        Catch ex As Exception
        End Try

        If strSkill1.Trim <> "" Then
            If strSkill1 = strSkill2 Then
                ' Here focus is set before the dialog is shown, the reverse of the order in the
                ' other duplicate checks. The message text and the slot focused are the same as in
                ' the other checks.
                cboSkills2.Focus()
                DisplayMessage("Duplicate Skill Types are entered.")
                MessageBox.Show("Duplicate Skill Types are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            ElseIf strSkill1 = strSkill3 Then
                cboSkills3.Focus()
                DisplayMessage("Duplicate Skill Types are entered.")
                MessageBox.Show("Duplicate Skill Types are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        End If

        ' The pair of slots 2 and 3 is checked even when slot 1 is blank.
        If strSkill2.Trim <> "" AndAlso strSkill2 = strSkill3 Then
            DisplayMessage("Duplicate Skill Types are entered.")
            MessageBox.Show("Duplicate Skill Types are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            cboSkills3.Focus()
            Return False
        End If

        Dim strTest1 As String
        Dim strTest2 As String
        Dim strTest3 As String
        Dim strTest4 As String
        Dim strTest5 As String
        Dim strTest6 As String

        strTest1 = ""
        strTest2 = ""
        strTest3 = ""
        strTest4 = ""
        strTest5 = ""
        strTest6 = ""

        Try
            strTest1 = GetSelectedValue(cboTest1)
        Catch ex As Exception
        End Try

        Try
            strTest2 = GetSelectedValue(cboTest2)
        Catch ex As Exception
        End Try

        Try
            strTest3 = GetSelectedValue(cboTest3)
        Catch ex As Exception
        End Try

        Try
            strTest4 = GetSelectedValue(cboTest4)
        Catch ex As Exception
        End Try

        Try
            strTest5 = GetSelectedValue(cboTest5)
        Catch ex As Exception
        End Try

        Try
            strTest6 = GetSelectedValue(cboTest6)
        Catch ex As Exception
        End Try

        ' Test codes have no 0000 exception; only blank slots are skipped.
        If strTest1.Trim <> "" Then
            ' A test code of 0000 in two slots is reported here, unlike subjects. For example,
            ' 0000, 0000 in slots 1 and 2 fails with focus on slot 2.
            If strTest1 = strTest2 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboTest2.Focus()
                Return False
            ElseIf strTest1 = strTest3 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboTest3.Focus()
                Return False
            ElseIf strTest1 = strTest4 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboTest4.Focus()
                Return False
            ElseIf strTest1 = strTest5 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboTest5.Focus()
                Return False
            ElseIf strTest1 = strTest6 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboTest6.Focus()
                Return False
            End If
        End If

        ' Slot 2 is compared only with later slots. Its pair with slot 1 was covered in the block
        ' above.
        If strTest2.Trim <> "" Then
            If strTest2 = strTest3 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboTest3.Focus()
                Return False
            ElseIf strTest2 = strTest4 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboTest4.Focus()
                Return False
            ElseIf strTest2 = strTest5 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboTest5.Focus()
                Return False
            ElseIf strTest2 = strTest6 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboTest6.Focus()
                Return False
            End If
        End If

        ' Three pairs remain for slot 3, with slots 4, 5 and 6.
        If strTest3.Trim <> "" Then
            If strTest3 = strTest4 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboTest4.Focus()
                Return False
            ElseIf strTest3 = strTest5 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboTest5.Focus()
                Return False
            ElseIf strTest3 = strTest6 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboTest6.Focus()
                Return False
            End If
        End If

        ' Slot 4 has only slots 5 and 6 left to compare with.
        If strTest4.Trim <> "" Then
            If strTest4 = strTest5 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboTest5.Focus()
                Return False
            ElseIf strTest4 = strTest6 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboTest6.Focus()
                Return False
            End If
        End If

        ' The last pair, slots 5 and 6, is folded into one condition.
        If strTest5.Trim <> "" AndAlso strTest5 = strTest6 Then
            DisplayMessage("Duplicate Test Codes are entered.")
            MessageBox.Show("Duplicate Test Codes are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            cboTest6.Focus()
            Return False
        End If

        Dim strExperience1 As String
        Dim strExperience2 As String
        Dim strExperience3 As String

        strExperience1 = ""
        strExperience2 = ""
        strExperience3 = ""

        Try
            strExperience1 = GetSelectedValue(cboExperience1)
        Catch ex As Exception
        End Try

        Try
            strExperience2 = GetSelectedValue(cboExperience2)
        Catch ex As Exception
        End Try

        Try
            strExperience3 = GetSelectedValue(cboExperience3)
        Catch ex As Exception
        End Try

        ' Experience codes use the same three-slot pairwise check as credentials. For example, E1,
        ' blank, E1 fails with focus on slot 3.
        If strExperience1.Trim <> "" Then
            If strExperience1 = strExperience2 Then
                DisplayMessage("Duplicate Experience Codes are entered.")
                MessageBox.Show("Duplicate Experience Codes are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboExperience2.Focus()
                Return False
            ElseIf strExperience1 = strExperience3 Then
                DisplayMessage("Duplicate Experience Codes are entered.")
                MessageBox.Show("Duplicate Experience Codes are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboExperience3.Focus()
                Return False
            End If
        End If

        ' As elsewhere, this pair is tested even when slot 1 is blank.
        If strExperience2.Trim <> "" AndAlso strExperience2 = strExperience3 Then
            DisplayMessage("Duplicate Experience Codes are entered.")
            MessageBox.Show("Duplicate Experience Codes are entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            cboExperience3.Focus()
            Return False
        End If

        '******** Grid Validation
        'Validate each line on the grid.
        Dim blnFoundOneGoodAccount As Boolean = False
        ' intRowIDX is reused by the second grid loop further down, which resets it before use.
        Dim intRowIDX As Integer = 0
        Dim strAcct As String
        Dim strPercent As String

        ' Exactly 24 grid rows are checked, indexes 0 through 23. A row that cannot be read leaves
        ' the account empty, so that row is skipped.
        For intRowIDX = 0 To 23
            ' strAcct is cleared on every pass. Without this, a row whose read throws would be
            ' checked with the previous row's account.
            strAcct = ""
            Try
                strAcct = grdMain.Rows(intRowIDX).Cells(CAccount).Value
            Catch ex As Exception
            End Try
            If Not IsNothing(strAcct) Then
                ' internalAcctControl is shared by every row and by both loops. Its Text is
                ' overwritten before ClipText is read, so no earlier row's value carries over.
                internalAcctControl.Text = strAcct

                ' A row is treated as an account line only when the control's ClipText is
                ' non-empty. The raw cell text is not the test. Percent and date checks apply only
                ' to such rows.
                If internalAcctControl.ClipText <> "" Then
                    ' This is set before the account is validated. Any row with an account
                    ' satisfies the at-least-one rule, but a failing row still returns False
                    ' below.
                    blnFoundOneGoodAccount = True
                    If _USERSEC_PP0020.ValidateAccount Then
                        ' The raw cell text strAcct is passed, not the ClipText form. The result
                        ' is read afterwards from the ValidAccount and ErrorMessage properties of
                        ' ValidateAccount, so the call must come before those reads.
                        ValidateAccount.ValidateAccountString(CurrentDistrict, _CurrentYear2Digits, strAcct, False)
                        If ValidateAccount.ValidAccount = False Then
                            DisplayMessage("Account Line " & (intRowIDX + 1).ToString & " error: " & ValidateAccount.ErrorMessage)
                            MessageBox.Show("Account Line " & (intRowIDX + 1).ToString & " error: " & ValidateAccount.ErrorMessage, TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            ' GotoCell is given the literal column 4. CurrentCell is then set to
                            ' the CAccount cell of the same row before the grid gets focus.
                            grdMain.GotoCell(intRowIDX, 4, True)
                            grdMain.CurrentCell = grdMain.Rows(intRowIDX).Cells(CAccount)
                            grdMain.Focus()
                            Return False
                        End If
                    End If

                    ' The object check is independent of the account string check. Either one, or
                    ' both, may run depending on the security settings.
                    If _USERSEC_PP0020.ValidateObject Then
                        ' The same ValidateAccount object is reused, so ValidAccount read just
                        ' after this call reflects the object check, not the earlier string check.
                        ' UsePOCVUsersec is passed where the string check passed False.
                        ValidateAccount.ValidateAccountObject(CurrentDistrict, _CurrentYear2Digits, strAcct, _USERSEC_PP0020.UsePOCVUsersec)
                        If ValidateAccount.ValidAccount = False Then
                            DisplayMessage("Account Line " & (intRowIDX + 1).ToString & " error: " & ValidateAccount.ErrorMessage)
                            MessageBox.Show("Account Line " & (intRowIDX + 1).ToString & " error: " & ValidateAccount.ErrorMessage, TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            grdMain.GotoCell(intRowIDX, 4, True)
                            grdMain.CurrentCell = grdMain.Rows(intRowIDX).Cells(CAccount)
                            grdMain.Focus()
                            Return False
                        End If
                    End If

                    '*********** Percent Range Validation
                    strPercent = ""
                    Try
                        ' strPercent is cleared just above, so a row whose percent read throws
                        ' does not reuse the previous row's percent. The empty value then fails
                        ' CDbl.
                        strPercent = grdMain.Rows(intRowIDX).Cells(CPercent).Value
                    Catch ex As Exception
                    End Try

                    Dim dblPer As Double = 0
                    Try
                        ' Once a row has an account, a blank or non-numeric percent is rejected
                        ' here, because CDbl throws on it.
                        dblPer = CDbl(strPercent)
                    Catch ex As Exception
                        DisplayMessage("Account Line " & (intRowIDX + 1).ToString & " error: has an invalid percent entered.")
                        MessageBox.Show("Account Line " & (intRowIDX + 1).ToString & " error: has an invalid percent entered.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        grdMain.GotoCell(intRowIDX, 1, True)
                        grdMain.CurrentCell = grdMain.Rows(intRowIDX).Cells(CPercent)
                        grdMain.Focus()
                        Return False
                    End Try
                    ' The range is 0 to 100 inclusive. For example, 0 and 100 pass, while 100.5
                    ' and -1 are rejected with focus on the percent cell.
                    If dblPer > 100 Then
                        DisplayMessage("Account Line " & (intRowIDX + 1).ToString & " error: the Percent cannot be greater than 100 percent.")
                        MessageBox.Show("Account Line " & (intRowIDX + 1).ToString & " error: the Percent cannot be greater than 100 percent.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        grdMain.GotoCell(intRowIDX, 1, True)
                        grdMain.CurrentCell = grdMain.Rows(intRowIDX).Cells(CPercent)
                        grdMain.Focus()
                        Return False
                    ElseIf dblPer < 0 Then
                        DisplayMessage("Account Line " & (intRowIDX + 1).ToString & " error: the Percent cannot be less than zero.")
                        MessageBox.Show("Account Line " & (intRowIDX + 1).ToString & " error: the Percent cannot be less than zero.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        grdMain.GotoCell(intRowIDX, 1, True)
                        grdMain.CurrentCell = grdMain.Rows(intRowIDX).Cells(CPercent)
                        grdMain.Focus()
                        Return False
                    End If

                    'DATE START and DATE END
                    Dim sStartDate As String
                    Dim sEndDate As String

                    sStartDate = ""


                    Try
                        sStartDate = grdMain.Rows(intRowIDX).Cells(CStart).Value
                    Catch ex As Exception

                    End Try
                    ' Text that IsDate does not accept is cleared, so it is treated as no date
                    ' rather than reported. For example, a start cell holding abc is ignored, and
                    ' that row's start checks are skipped.
                    If Not IsDate(sStartDate) Then
                        sStartDate = ""
                    End If

                    sEndDate = ""

                    Try
                        sEndDate = grdMain.Rows(intRowIDX).Cells(CEnd).Value
                    Catch ex As Exception

                    End Try
                    ' The end cell gets the same treatment. Unreadable end text means the row is
                    ' checked as if no end date were entered.
                    If Not IsDate(sEndDate) Then
                        sEndDate = ""
                    End If

                    ' A start date before the fiscal year is moved to GlobalSoftwareDateFrom, but
                    ' only in this local copy, so an earlier start still passes the in-year check.
                    ' The grid cell keeps the value as entered. A zero start date is not moved.
                    If IsDate(sStartDate) Then
                        Dim ddtStartDate As DateTime
                        Try
                            ' CDate runs only on text that already passed IsDate. Any failure here
                            ' still reports an invalid start date and focuses the start cell.
                            ddtStartDate = CDate(sStartDate)
                            If IsDate(ddtStartDate) Then
                                If Not isZeroDate(ddtStartDate) Then
                                    If IsDateBeforeFiscalYear(CurrentYear2Digits, ddtStartDate) Then
                                        ddtStartDate = GlobalSoftwareDateFrom
                                    End If
                                End If
                            End If
                        Catch ex As Exception
                            DisplayMessage("Account Line " & (intRowIDX + 1).ToString & " error: Invalid Start date.")
                            MessageBox.Show("Account Line " & (intRowIDX + 1).ToString & " error: Invalid Start date.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            grdMain.GotoCell(intRowIDX, 5, True)
                            grdMain.CurrentCell = grdMain.Rows(intRowIDX).Cells(CStart)
                            grdMain.Focus()

                            Return False
                        End Try

                        ' After the move above, a start before the fiscal year passes this check,
                        ' so only a start later than the year's end is rejected here.
                        If Not IsDateInFiscalYear(_CurrentYear2Digits, ddtStartDate) Then
                            DisplayMessage("Account Line " & (intRowIDX + 1).ToString & " error: The start date must be within fiscal year " & _CurrentYear2Digits & ".")
                            MessageBox.Show("Account Line " & (intRowIDX + 1).ToString & " error: The start date must be within fiscal year " & _CurrentYear2Digits & ".", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            grdMain.GotoCell(intRowIDX, 5, True)
                            grdMain.CurrentCell = grdMain.Rows(intRowIDX).Cells(CStart)
                            grdMain.Focus()

                            Return False
                        Else
                            ' The start-versus-end comparison runs only when the start date has
                            ' passed the fiscal year check. A row with only an end date goes
                            ' straight to the end date checks below.
                            If IsDate(sEndDate) Then
                                Dim ddtEndDate As DateTime
                                Try
                                    ddtEndDate = CDate(sEndDate)
                                Catch ex As Exception
                                    DisplayMessage("Account Line " & (intRowIDX + 1).ToString & " error: Invalid end date.")
                                    MessageBox.Show("Account Line " & (intRowIDX + 1).ToString & " error: Invalid end date.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    grdMain.GotoCell(intRowIDX, 6, True)
                                    grdMain.CurrentCell = grdMain.Rows(intRowIDX).Cells(CEnd)
                                    grdMain.Focus()
                                    Return False
                                End Try
                                ' This compares the possibly moved start date, so an early start
                                ' is tested against the end date as if it began at
                                ' GlobalSoftwareDateFrom.
                                If ddtStartDate > ddtEndDate Then
                                    DisplayMessage("Account Line " & (intRowIDX + 1).ToString & " error: The start date cannot be greater than the end date.")
                                    MessageBox.Show("Account Line " & (intRowIDX + 1).ToString & " error: The start date cannot be greater than the end date.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    ' This is the only grid error that sets
                                    ' _booDisplayedGridError.
                                    _booDisplayedGridError = True

                                    grdMain.GotoCell(intRowIDX, 6, True)
                                    grdMain.CurrentCell = grdMain.Rows(intRowIDX).Cells(CEnd)
                                    grdMain.Focus()
                                    Return False
                                End If
                            End If
                        End If
                    End If

                    ' End date checks run whether or not a start date is present. Only an end date
                    ' before the fiscal year is rejected; an end date after it is allowed.
                    If IsDate(sEndDate) Then
                        ' The end date is converted again in this block, independent of the
                        ' earlier conversion. A row with both dates reaches this point only after
                        ' the start-before-end test has passed.
                        Dim ddtEndDate As DateTime
                        Try
                            ddtEndDate = CDate(sEndDate)
                        Catch ex As Exception
                            DisplayMessage("Account Line " & (intRowIDX + 1).ToString & " error: Invalid end date.")
                            MessageBox.Show("Account Line " & (intRowIDX + 1).ToString & " error: Invalid end date.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            grdMain.GotoCell(intRowIDX, 6, True)
                            grdMain.CurrentCell = grdMain.Rows(intRowIDX).Cells(CEnd)
                            grdMain.Focus()
                            Return False
                        End Try
                        ' An end date inside the year or after it passes. For example, an end date
                        ' one day before the year's first day is rejected.
                        If IsDateBeforeFiscalYear(_CurrentYear2Digits, ddtEndDate) = True Then
                            DisplayMessage("Account Line " & (intRowIDX + 1).ToString & " error: The end date must not be prior to fiscal year " & _CurrentYear2Digits & ".")
                            MessageBox.Show("Account Line " & (intRowIDX + 1).ToString & " error: The end date must not be prior to fiscal year " & _CurrentYear2Digits & ".", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            grdMain.GotoCell(intRowIDX, 6, True)
                            grdMain.CurrentCell = grdMain.Rows(intRowIDX).Cells(CEnd)
                            grdMain.Focus()
                            Return False
                        End If
                    End If
                End If
            End If
        Next


        'There must be at least one good account line.
        If blnFoundOneGoodAccount = False AndAlso _USERSEC_PP0020.ValidateAccount Then
            DisplayMessage("You must enter at least one account on the account distribution screen.")
            MessageBox.Show("You must enter at least one account on the account distribution screen.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        ' When account validation is off, no account is required, the percentages need not total
        ' 100, and ValidateAccountRecord is not called. The per-row range checks above still
        ' apply.
        If blnFoundOneGoodAccount = True AndAlso _USERSEC_PP0020.ValidateAccount Then

            '***************** Percentage Validation for itotal 100%
            '***************** and get position account line.
            Dim ArrPositionAcct() As D_POSITION_ACCT = Nothing
            ' The second pass re-reads the grid through GetCellValue. It raises no row errors of
            ' its own and collects values from rows that the first pass has already checked.
            intRowIDX = 0
            ' intIndex starts at -1 so that the first account row is stored at index 0.
            ' ArrPositionAcct stays Nothing until that row is reached.
            Dim intIndex As Integer = -1
            Dim dcmTotalPercent As Decimal = 0
            For intRowIDX = 0 To 23
                Dim strCellValue As String = ""
                Try
                    ' GetCellValue takes the column first and the row second, the reverse of the
                    ' Rows(row).Cells(column) form used in the first loop.
                    strCellValue = grdMain.GetCellValue(CAccount, intRowIDX)
                Catch ex As Exception

                End Try
                If Not IsNothing(strCellValue) Then
                    internalAcctControl.Text = strCellValue

                    If internalAcctControl.ClipText <> "" Then 'Valid account
                        intIndex = intIndex + 1
                        ' The array grows by one for each row that has an account. Its indexes
                        ' follow account rows in grid order and leave no gaps for empty rows.
                        ReDim Preserve ArrPositionAcct(intIndex)
                        ' District, year and code come from _PositionRecord, not from the screen
                        ' fields.
                        ArrPositionAcct(intIndex).Dist = _PositionRecord.RefDi
                        ArrPositionAcct(intIndex).Year = _PositionRecord.RefYear
                        ArrPositionAcct(intIndex).Code = _PositionRecord.Code

                        internalAcctControl.Text = strCellValue
                        ' Acctclass stores the ClipText form of the account, while the validators
                        ' in the first loop were given the raw cell text.
                        ArrPositionAcct(intIndex).Acctclass = internalAcctControl.ClipText

                        Dim strEndDate As String = ""
                        Try
                            strEndDate = grdMain.GetCellValue(CEnd, intRowIDX)
                        Catch ex As Exception
                        End Try

                        If Not IsDate(strEndDate) Then
                            ' An end date that is missing or not readable as a date is stored as
                            ' ZERO_DATE, the same no-entry marker the date pickers use. The sum
                            ' below then treats the line as having no end date.
                            ArrPositionAcct(intIndex).DateEnd = TELTANORDateTimePicker2.ZERO_DATE
                        Else
                            ArrPositionAcct(intIndex).DateEnd = CDate(strEndDate)
                        End If

                        Dim strStartDate As String = ""
                        Try
                            strStartDate = grdMain.GetCellValue(CStart, intRowIDX)
                        Catch ex As Exception
                        End Try

                        If Not IsDate(strStartDate) Then
                            ' The start date is handled the same way. A start cell with unreadable
                            ' text counts as undated in the total, even though it has text in the
                            ' grid.
                            ArrPositionAcct(intIndex).DateStart = TELTANORDateTimePicker2.ZERO_DATE
                        Else
                            ArrPositionAcct(intIndex).DateStart = CDate(strStartDate)
                        End If

                        Dim strCellPercent As String = ""
                        Try
                            strCellPercent = grdMain.GetCellValue(CPercent, intRowIDX)
                            ' A Nothing cell value is turned into empty text so that the Trim
                            ' below can run on it.
                            If IsNothing(strCellPercent) Then strCellPercent = ""
                        Catch ex As Exception

                        End Try
                        ' A blank percent counts as zero in the total.
                        If strCellPercent.Trim = "" Then
                            ArrPositionAcct(intIndex).Percent = 0
                        Else
                            ArrPositionAcct(intIndex).Percent = CDbl(strCellPercent)
                        End If

                        '************** SUM THE PERCENT
                        Try
                            ' Only lines in force on dtFrom count toward the 100 percent total. A
                            ' line with no dates always counts. A line with only an end date
                            ' counts if it ends on or after dtFrom. A line with only a start date
                            ' counts if it starts on or before dtFrom. A line with both counts if
                            ' dtFrom falls inside it. For example, with 60 percent undated, 40
                            ' percent ending after dtFrom, and 25 percent starting after dtFrom,
                            ' the total is 60 + 40 = 100 and the 25 percent line is left out.
                            If isZeroDate(ArrPositionAcct(intIndex).DateStart) AndAlso isZeroDate(ArrPositionAcct(intIndex).DateEnd) Then
                                dcmTotalPercent += New Decimal(ArrPositionAcct(intIndex).Percent)
                            ElseIf isZeroDate(ArrPositionAcct(intIndex).DateStart) AndAlso isZeroDate(ArrPositionAcct(intIndex).DateEnd) = False Then
                                ' The boundary counts. A line ending exactly on dtFrom is
                                ' included, and a line ending the day before is left out.
                                If ArrPositionAcct(intIndex).DateEnd >= dtFrom Then
                                    'Include percentage
                                    dcmTotalPercent += New Decimal(ArrPositionAcct(intIndex).Percent)
                                Else
                                    'Ignore percentage

                                End If
                            ElseIf isZeroDate(ArrPositionAcct(intIndex).DateStart) = False AndAlso isZeroDate(ArrPositionAcct(intIndex).DateEnd) Then
                                ' A line starting exactly on dtFrom is included, and a line
                                ' starting the day after is left out.
                                If ArrPositionAcct(intIndex).DateStart <= dtFrom Then
                                    'Include percentage
                                    dcmTotalPercent += New Decimal(ArrPositionAcct(intIndex).Percent)
                                Else
                                    'Ignore percentage

                                End If
                            Else
                                ' Both bounds are inclusive. A line that starts and ends on dtFrom
                                ' itself is counted.
                                If ArrPositionAcct(intIndex).DateStart <= dtFrom AndAlso ArrPositionAcct(intIndex).DateEnd >= dtFrom Then
                                    'Include percentage
                                    dcmTotalPercent += New Decimal(ArrPositionAcct(intIndex).Percent)
                                Else
                                    'Ignore percentage

                                End If
                            End If
                        Catch ex As Exception

                        End Try
                        '************** SUM THE PERCENT

                        Dim strAcctWLF As String = ""

                        Try
                            ' The work location flag cell is stored as read. An empty value is
                            ' kept as empty, and only Nothing is replaced below.
                            strAcctWLF = grdMain.GetCellValue(CXColumn, intRowIDX)
                        Catch ex As Exception
                        End Try

                        ' A missing work location flag is stored as a single space.
                        If IsNothing(strAcctWLF) Then
                            ArrPositionAcct(intIndex).WkLocFlag = " "
                        Else
                            ArrPositionAcct(intIndex).WkLocFlag = strAcctWLF
                        End If
                    End If
                End If
            Next

            '***************** Percentage Validation for itotal 100%
            '***************** Validate Account Line for determination
            '***************** if this is a valid position account string.
            If _USERSEC_PP0020.ValidateAccount Then

                ' The total is an exact Decimal comparison. Each percent passes through New
                ' Decimal(Double), which keeps at most 15 significant digits, so 33.33 + 33.33 +
                ' 33.34 sums to exactly 100. A total of 99.99 or 100.01 is rejected. This check
                ' only runs when account validation is on.
                If dcmTotalPercent <> New Decimal(100) Then
                    ' Unlike the other failures, this one writes nothing to the status area and
                    ' moves no focus. Only the error dialog is shown.
                    MessageBox.Show("Percentage must total 100%", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If

                ' The outcome is read from _booValidatedSuccessful and _booValidateError rather
                ' than from a return value.
                ValidateAccountRecord(ArrPositionAcct)
            End If


            ' _booValidatedSuccessful and _booValidateError are set by ValidateAccountRecord
            ' above. _booValidateError is used here as text, trimmed for the dialog.
            If _booValidatedSuccessful = False Then
                MessageBox.Show(_booValidateError.Trim, TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' This error is not tied to a row, so focus goes to the account cell of the first
                ' row.
                grdMain.GotoCell(0, 4, True)
                grdMain.CurrentCell = grdMain.Rows(0).Cells(CAccount)
                grdMain.Focus()
                Return False
            End If
        End If

        Try
            ' Any exception in this block and the three blocks below returns False with no message
            ' shown. For example, multiplier text that CDbl cannot read stops the save without a
            ' message.
            If chkMultiplierEnabled.Checked AndAlso CDbl(txtFTEMultiplier.Text) <= 0.0 Then
                DisplayMessage("If the FTE Multiplier is enabled, then the FTE Multiplier amount must be greater than zero.")
                MessageBox.Show("If the FTE Multiplier is enabled, then the FTE Multiplier amount must be greater than zero.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtFTEMultiplier.Focus()
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try

        Try
            If chkMultiplierEnabled.Checked Then
                Dim stMultiplierStatus As String = cboStatus.SelectedValue.ToString().Trim()
                ' With the multiplier enabled, only an empty status, O or S is accepted.
                If stMultiplierStatus <> "" And stMultiplierStatus <> "O" And stMultiplierStatus <> "S" Then
                    DisplayMessage("If the FTE Multiplier is enabled, then the status must be space, O or S.")
                    MessageBox.Show("If the FTE Multiplier is enabled, then the status must be space, O or S.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    cboStatus.Focus()
                    Return False
                End If
            End If
        Catch ex As Exception
            Return False
        End Try

        Try
            ' Only a job sharing value of exactly N after trimming triggers the whole-number rule.
            ' Any other value skips it.
            If cboJobSharing.SelectedValue.ToString().Trim() = "N" Then
                ' The text is converted to Decimal implicitly. A blank multiplier was already set
                ' to .0000, which gives 0 and passes. For example, 2.0000 passes and 2.5000 is
                ' rejected.
                Dim dcmMultiplier As Decimal = txtFTEMultiplier.Text
                ' Decimal.Truncate drops the fraction toward zero. For example, -1.5 becomes -1,
                ' differs from the original, and is rejected.
                If Decimal.Truncate(dcmMultiplier) <> dcmMultiplier Then
                    DisplayMessage("If Job Sharing is set to N, then the FTE Multiplier cannot have a fractional amount.")
                    MessageBox.Show("If Job Sharing is set to N, then the FTE Multiplier cannot have a fractional amount.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    txtFTEMultiplier.Focus()
                    Return False
                End If
            End If
        Catch ex As Exception
            Return False
        End Try

        Try
            ' This runs after the blank FTE was set to 1.0000 earlier in the method, so status S
            ' with an empty FTE is rejected. Text that cannot be read as Decimal leaves dcmFTE at
            ' 0 and passes.
            If cboStatus.SelectedValue.ToString().Trim() = "S" Then
                Dim dcmFTE As Decimal = 0
                Try
                    dcmFTE = txtFTE.Text
                Catch ex As Exception
                End Try
                ' Any non-zero FTE is rejected under status S. For example, 0.0000 passes, while
                ' 0.5000 and the 1.0000 default both fail.
                If dcmFTE <> 0 Then
                    DisplayMessage("If the Status is S, then the FTE must be zero.")
                    MessageBox.Show("If the Status is S, then the FTE must be zero.", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    txtFTE.Focus()
                    Return False
                End If
            End If
        Catch ex As Exception
            Return False
        End Try

        ' Reaching this line means no check returned early. The defaults written into the FTE,
        ' multiplier and days fields stay in those controls whether the method returns True or
        ' False.
        Return True

    End Function
#End Region

End Class
