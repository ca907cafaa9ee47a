' Decides whether the position master-file form may be saved, checking the on-screen fields in a
' fixed order and stopping at the first rule that fails. Each failure puts the text in the form's
' status area through DisplayMessage, shows a message box, moves focus to the offending control
' where one is named, and returns False; only a run that passes every check reaches the final
' True. The checks cover the position number, overlap limit, abbreviation, job code and location,
' the salary placement and bonus codes, the position dates, the FTE and time fields, the repeated
' code lists, and the 24-line account distribution grid. User security objects (_USERSEC_PP0022
' and _USERSEC_POSOLAP) turn several rules on or off, or turn a hard stop into an "OK to save
' anyway" prompt. Some blank fields get default values written back to their controls along the
' way, so calling the function changes the form even when it later returns False.
Option Strict Off
Option Explicit On

Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.Collections
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.STUDACCTServices
Imports TELTANORSystem.Databases.CUFSAccount
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.Databases.Substitute
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Security
Imports TELTANORSystem.Collections.TELTANORComboBox
Imports TELTANORSystem.TELTANORNamedObjects


Imports TELTANORSystem.SharedObjects
Imports TELTANORSystem.SerializationLayer

Partial Public Class frmDAPNMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Returns True only when every check passes. Checks run in source order and the first failure
    ''' ends the method, so the user sees one problem per save attempt and the order below decides
    ''' which problem is reported first. Date-range checks can show an OK/Cancel prompt, so the
    ''' result may depend on the user's answer. Several lookups are wrapped in empty Try blocks; a
    ''' lookup that throws leaves its variable at the empty-string start value, and that value then
    ''' takes part in the checks that follow.
    ''' </summary>
    Private Function ValidSaveData() As Boolean

        ' Running total of the account percentages that count toward the 100% rule. It is only
        ' added to in the second grid loop, and only for lines whose date range covers nowDate.
        Dim varTotalPercent As Decimal

        ' The software's current date for the working year. The second grid loop uses it to decide
        ' which account lines are active and so count toward the total percent.
        Dim nowDate As Date = GetSoftwareDateGL(CurrentYear2Digits)
        ' endDate and startDate are substituted for grid dates that fall after or before the
        ' fiscal year, so a line that runs past the year is judged only on its in-year part.
        ' endDate is also the limit for the position start date below.
        Dim endDate As Date = GlobalSoftwareDateTo
        Dim startDate As Date = GlobalSoftwareDateFrom

        ' The position number is only checked when a new record is inserted. In other modes the
        ' number already on the record is not checked again.
        If Mode = DATA_FORM_MODE.INSERT_MODE Then
            ' With the odometer in use and not overridden, the number may be left for automatic
            ' assignment. Otherwise the user must type a number.
            If _UseOdometer And (Not _OverrideOdometer) Then
                ' The exact text *AUTO* passes without the numeric and duplicate checks. Any other
                ' text must be numeric and must not already exist according to
                ' IsDuplicatePosition.
                If txtPosition.Text = "*AUTO*" Then
                    'do nothing
                ElseIf Not IsNumeric(txtPosition.Text) Then
                    DisplayMessage("A position number must be entered.")
                    MessageBox.Show("A position number must be entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ValidSaveData = False
                    Exit Function
                ElseIf IsDuplicatePosition() Then
                    DisplayMessage("The position number entered already exists.")
                    MessageBox.Show("The position number entered already exists.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ValidSaveData = False
                    Exit Function
                End If
            Else
                ' With no odometer, or with the odometer overridden, a typed number is required.
                ' Non-numeric text is rejected before IsDuplicatePosition is asked, so that
                ' function only ever sees numeric text from this branch.
                If Not IsNumeric(txtPosition.Text) Then
                    DisplayMessage("A position number must be entered.")
                    MessageBox.Show("A position number must be entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ValidSaveData = False
                    Exit Function
                ElseIf IsDuplicatePosition() Then
                    DisplayMessage("The position number entered already exists.")
                    MessageBox.Show("The position number entered already exists.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ValidSaveData = False
                    Exit Function
                End If
            End If
        End If
        ' The overlap limit only applies when the POSOLAP security enables it. Otherwise any value
        ' in txtMaxOverlap is accepted here.
        If _USERSEC_POSOLAP.OverlapEnabled Then
            Try
                ' A blank overlap field skips the limit. For example, with MaximumDays = 10, "12"
                ' fails and names 10 in the message, while "10" passes because only values greater
                ' than the maximum are rejected.
                If txtMaxOverlap.Text.Trim <> "" Then
                    ' CInt throws on text that is not numeric and on values outside the Integer
                    ' range. The empty Catch below swallows this, so such input passes this check.
                    If CInt(txtMaxOverlap.Text) > _USERSEC_POSOLAP.MaximumDays Then
                        DisplayMessage("The Maximum Overlap exceeds the allowed value from the POSOLAP USERSEC. (Max Value = " + _USERSEC_POSOLAP.MaximumDays.ToString + ")")
                        MessageBox.Show("The Maximum Overlap exceeds the allowed value from the POSOLAP USERSEC. (Max Value = " + _USERSEC_POSOLAP.MaximumDays.ToString + ")", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        txtMaxOverlap.Focus()
                        ValidSaveData = False
                        Exit Function
                    End If
                End If
            Catch ex As Exception
                'it isn't numeric but the control will prevent this, so just let it go.
            End Try
        End If


        ' A whitespace-only abbreviation counts as empty because of Trim.
        If txtAbbr.Text.Trim = "" Then
            DisplayMessage("An Abbreviation must be entered.")
            MessageBox.Show("An Abbreviation must be entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtAbbr.Focus()
            ValidSaveData = False
            Exit Function
        End If


        ' GetSelectedValue is wrapped so that a failure leaves the code empty. The same pattern is
        ' used for every combo box below, so a failed lookup is reported as a missing or blank
        ' entry rather than as an error.
        Dim strJobCode As String = ""
        Try
            strJobCode = GetSelectedValue(cboJobCode)
        Catch ex As Exception

        End Try

        ' A job code that is missing, blank or could not be read is rejected the same way.
        If strJobCode.Trim = "" Then
            DisplayMessage("A Job Code must be entered.")
            MessageBox.Show("A Job Code must be entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            cboJobCode.Focus()
            ValidSaveData = False
            Exit Function
        End If

        ' The work location follows the same pattern as the job code: a failed lookup leaves it
        ' empty and it is then rejected as missing.
        Dim strWkLoc As String = ""
        Try
            strWkLoc = GetSelectedValue(cboLocation)
        Catch ex As Exception

        End Try
        ' Trim makes whitespace-only values count as empty here too.
        If strWkLoc.Trim = "" Then
            DisplayMessage("A Work Location must be entered.")
            MessageBox.Show("A Work Location must be entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            cboLocation.Focus()
            ValidSaveData = False
            Exit Function
        End If

        ' Schedule, range, step and calculate flag are all read up front, each in its own Try.
        ' strSchedule and strCalcFlag are also used later by the work-calendar check, outside the
        ' placement block.
        Dim strSchedule As String = ""
        Try
            strSchedule = Placement1.SalarySchedule
        Catch ex As Exception

        End Try
        Dim strRange As String = ""
        Try
            strRange = Placement1.Range
        Catch ex As Exception

        End Try

        Dim strCalcFlag As String = ""
        Try
            strCalcFlag = GetSelectedValue(cboCalculateFlag)
        Catch ex As Exception

        End Try


        Dim strStep As String = ""
        Try
            strStep = Placement1.Step
        Catch ex As Exception

        End Try
        ' The schedule value "00" means no placement. Any other value, including a blank left by a
        ' failed read, enters the placement block. Range and step are then only required when a
        ' calculate flag is also chosen, while the bonus duplicate checks always run inside the
        ' block.
        If strSchedule.Trim <> "00" Then
            'We must check to see if we have a salary schedule, if so a range..step..etc must be entered.

            If strCalcFlag.Trim <> "" Then
                'the schedule was entered , so it must be entered
                'in all the columns.
                If strRange.Trim = "" Then
                    ' Reached when a calculate flag is set but the range is blank after trimming.
                    ' Focus goes to the whole Placement1 control rather than a single field.
                    DisplayMessage("You must enter a range for the schedule entered in Placement.")
                    MessageBox.Show("You must enter a range for the schedule entered in Placement.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Placement1.Focus()
                    ValidSaveData = False
                    Exit Function
                End If

                ' A step of "00" is treated as no step. The comparison uses the trimmed text, so "
                ' 00" also fails, but "0" does not match here and is left to ValidateStep below.
                If strStep.Trim = "00" Then
                    DisplayMessage("You must enter a step for the schedule entered in Placement.")
                    MessageBox.Show("You must enter a step for the schedule entered in Placement.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Placement1.Focus()
                    ValidSaveData = False
                    Exit Function
                End If

                ' Placement1.ValidateStep gets the step and the raw calculate flag from
                ' cboCalculateFlag.SelectedValue, not the value read through GetSelectedValue
                ' above. This call is not inside a Try.
                If Not Placement1.ValidateStep(Placement1.Step, cboCalculateFlag.SelectedValue.ToString) Then
                    DisplayMessage("Invalid step for the schedule entered in Placement (The step must be a non zero amount when the calculate flag is C or E).")
                    MessageBox.Show("Invalid step for the schedule entered in Placement (The step must be a non zero amount when the calculate flag is C or E).", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Placement1.Focus()
                    ValidSaveData = False
                    Exit Function
                End If

            End If

            ' The degree and longevity bonus codes come from the placement and must not also be
            ' picked in any of the five bonus combo boxes.
            Dim strDegreeBonus As String = ""
            Dim strLongBonus As String = ""
            strDegreeBonus = Placement1.GetDegreeBonus
            strLongBonus = Placement1.GetLongBonus
            Dim strBonus1 As String = ""

            ' Each of the five bonus codes is read on its own, so a failed read of one leaves only
            ' that one empty and does not stop the others from being compared.
            Try
                strBonus1 = GetSelectedValue(cboBonus1)
            Catch ex As Exception

            End Try

            Dim strBonus2 As String = ""
            Try
                strBonus2 = GetSelectedValue(cboBonus2)
            Catch ex As Exception

            End Try


            Dim strBonus3 As String = ""
            Try
                strBonus3 = GetSelectedValue(cboBonus3)
            Catch ex As Exception

            End Try


            Dim strBonus4 As String = ""
            Try
                strBonus4 = GetSelectedValue(cboBonus4)
            Catch ex As Exception

            End Try


            Dim strBonus5 As String = ""
            Try
                strBonus5 = GetSelectedValue(cboBonus5)
            Catch ex As Exception

            End Try
            ' A blank degree bonus is skipped. Otherwise it is compared without trimming against
            ' all five bonus codes. For example, degree bonus "D1" with cboBonus3 = "D1" fails and
            ' names D1 in the message. No focus is set for this error.
            If strDegreeBonus.Trim <> "" Then
                If strDegreeBonus = strBonus1 Or strDegreeBonus = strBonus2 Or strDegreeBonus = strBonus3 Or strDegreeBonus = strBonus4 Or strDegreeBonus = strBonus5 Then
                    DisplayMessage("Bonus code " & strDegreeBonus & " already exists in the salary schedule record.")
                    MessageBox.Show("Bonus code " & strDegreeBonus & " already exists in the salary schedule record.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ValidSaveData = False
                    Exit Function
                End If
            End If
            ' Same rule for the longevity bonus. It runs after the degree bonus check, so if both
            ' clash only the degree bonus is reported.
            If strLongBonus.Trim <> "" Then
                If strLongBonus = strBonus1 Or strLongBonus = strBonus2 Or strLongBonus = strBonus3 Or strLongBonus = strBonus4 Or strLongBonus = strBonus5 Then
                    DisplayMessage("Bonus code " & strLongBonus & " already exists in the salary schedule record.")
                    MessageBox.Show("Bonus code " & strLongBonus & " already exists in the salary schedule record.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ValidSaveData = False
                    Exit Function
                End If
            End If
        End If


        ' The work calendar starts an If/ElseIf chain, so at most one of calendar, calculate
        ' flag/placement, or start date is reported per attempt, in that order.
        Dim strWorkCalendar As String = ""
        Try
            strWorkCalendar = GetSelectedValue(cboWorkCalendar)
        Catch ex As Exception

        End Try
        ' A missing calendar ends the method here, before the calculate flag and start date are
        ' looked at.
        If strWorkCalendar.Trim = "" Then
            DisplayMessage("A valid Work Calendar must be entered.")
            MessageBox.Show("A valid Work Calendar must be entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            cboWorkCalendar.Focus()
            ValidSaveData = False
            Exit Function

        ElseIf strCalcFlag.Trim <> "" And strCalcFlag.Trim <> "M" AndAlso strSchedule = "00" Then
            ' Reached when the trimmed calculate flag is neither blank nor "M" and the untrimmed
            ' schedule is exactly "00". The whole condition is evaluated left to right. For
            ' example, flag "C" with schedule "00" fails here, while flag "M" with schedule "00"
            ' passes.
            DisplayMessage("If the calculate flag is E or C, a placement is required.")
            MessageBox.Show("If the calculate flag is E or C, a placement is required.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            cboCalculateFlag.Focus()
            ValidSaveData = False
            Exit Function

        ElseIf dtpPosStart.DateOnScreen = ZERO_DATE Then
            ' ZERO_DATE stands for no date on the date picker. The start date is required, and the
            ' date-order checks below depend on it.
            DisplayMessage("A valid Start Date must be entered.")
            MessageBox.Show("A valid Start Date must be entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            FocusDateControl(dtpPosStart)
            ValidSaveData = False
            Exit Function
        End If
        ' A start date after endDate either stops the save or, when _USERSEC_PP0022.DateWarning is
        ' set, only asks for confirmation. A start date before the year is not checked here.
        If dtpPosStart.DateOnScreen > endDate Then
            ' Without the DateWarning permission this is a hard stop, shown with the Stop icon.
            If Not _USERSEC_PP0022.DateWarning Then
                DisplayMessage("The Start Date must not be later than the end of fiscal year " + CurrentYear2Digits + ".")
                MessageBox.Show("The Start Date must not be later than the end of fiscal year " + CurrentYear2Digits + ".", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Stop)
                FocusDateControl(dtpPosStart)
                ValidSaveData = False
                Exit Function
            Else
                ' With DateWarning the user may continue. OK falls through to the remaining
                ' checks, and Cancel returns False after showing the message in the status area.
                If MessageBox.Show("The Start Date is later than the end of fiscal year " + CurrentYear2Digits + "." + vbCrLf + "Save anyway?", ApplicationFriendlyName, MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = DialogResult.Cancel Then
                    DisplayMessage("The Start Date is later than the end of fiscal year " + CurrentYear2Digits + ".")
                    FocusDateControl(dtpPosStart)
                    ValidSaveData = False
                    Exit Function
                End If
            End If
        End If
        ' Only checked when a board approval date is entered and AnyBoardDate is not granted. A
        ' board date on the same day as the start date passes; only a board date strictly after
        ' the start date fails. Focus goes to the board date picker.
        If dtpBoardApprDate.DateOnScreen <> ZERO_DATE AndAlso _USERSEC_PP0022.AnyBoardDate = False AndAlso dtpBoardApprDate.DateOnScreen > dtpPosStart.DateOnScreen Then
            DisplayMessage("Invalid Start Date, cannot be less than the Board Approval date.")
            MessageBox.Show("Invalid Start Date, cannot be less than the Board Approval date.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            FocusDateControl(dtpBoardApprDate)
            ValidSaveData = False
            Exit Function
        End If
        ' An empty end date skips all end-date rules. A date that is set must be strictly after
        ' the start date, so the same day fails, and must then lie inside the current fiscal year.
        If dtpPosEnd.DateOnScreen <> ZERO_DATE Then
            If dtpPosEnd.DateOnScreen <= dtpPosStart.DateOnScreen Then
                DisplayMessage("The End Date must be greater than the Start Date.")
                MessageBox.Show("The End Date must be greater than the Start Date.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                FocusDateControl(dtpPosEnd)
                ValidSaveData = False
                Exit Function
            ElseIf Not IsDateInFiscalYear(CurrentYear2Digits, dtpPosEnd.DateOnScreen) Then
                ' Outside the fiscal year the rule is a hard stop unless DateWarning is set. Both
                ' branches switch TabAddresses to its first page so that the end date picker is
                ' visible before it gets focus.
                If Not _USERSEC_PP0022.DateWarning Then
                    DisplayMessage("The End Date must be within fiscal year " + CurrentYear2Digits + ".")
                    MessageBox.Show("The End Date must be within fiscal year " + CurrentYear2Digits + ".", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    TabAddresses.SelectedIndex = 0
                    FocusDateControl(dtpPosEnd)
                    ValidSaveData = False
                    Exit Function
                Else
                    ' In the warning branch the tab and focus are set before the prompt, so the
                    ' field is already selected while the user decides. OK continues with the
                    ' remaining checks.
                    TabAddresses.SelectedIndex = 0
                    FocusDateControl(dtpPosEnd)
                    If MessageBox.Show("The End Date is not within fiscal year " + CurrentYear2Digits + "." + vbCrLf + "Save anyway?", ApplicationFriendlyName, MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = DialogResult.Cancel Then
                        DisplayMessage("The End Date is not within fiscal year " + CurrentYear2Digits + ".")
                        FocusDateControl(dtpPosEnd)
                        ValidSaveData = False
                        Exit Function
                    End If
                End If
            End If
        End If
        ' Only checked when both application dates are set. The close date must be strictly after
        ' the open date; equal dates fail, and focus goes to the open date.
        If dtpAppOpen.DateOnScreen <> ZERO_DATE And dtpAppClose.DateOnScreen <> ZERO_DATE Then
            If dtpAppOpen.DateOnScreen >= dtpAppClose.DateOnScreen Then
                DisplayMessage("The Application Close Date must be greater than the Open Date.")
                MessageBox.Show("The Application Close Date must be greater than the Open Date.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                FocusDateControl(dtpAppOpen)
                ValidSaveData = False
                Exit Function
            End If
        End If
        ' A blank FTE is filled with the default 1.0000 and not range-checked. Writing ClipText
        ' changes the control even if a later check fails.
        If txtFTE.Text.Trim = "" Then
            txtFTE.ClipText = "1.0000"
        Else
            ' Text that CDbl cannot convert leaves dblFTE at 0, which passes the upper limit. Only
            ' values above 1 fail; for example, 1.25 is rejected and 1.0000 is accepted. Negative
            ' values are not rejected here.
            Dim dblFTE As Double = 0
            Try
                dblFTE = CDbl(txtFTE.Text)
            Catch ex As Exception

            End Try
            If dblFTE > 1 Then
                DisplayMessage("FTE cannot be greater than 1.0000.")
                MessageBox.Show("FTE cannot be greater than 1.0000.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtFTE.Focus()
                ValidSaveData = False
                Exit Function
            End If
        End If
        ' A blank multiplier is skipped here. The multiplier-enabled and job-sharing checks near
        ' the end read txtFTEMultiplier again on their own.
        If txtFTEMultiplier.Text.Trim <> "" Then
            Dim dblMultiplier As Double = 0
            Try
                dblMultiplier = CDbl(txtFTEMultiplier.Text)
            Catch ex As Exception

            End Try
            ' An unparsable multiplier becomes 0 and passes. The limit is 999.9999 inclusive, so
            ' 1000 fails.
            If dblMultiplier > 999.9999 Then
                DisplayMessage("FTE Multiplier cannot be greater than 999.9999.")
                MessageBox.Show("FTE Multiplier cannot be greater than 999.9999.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtFTEMultiplier.Focus()
                ValidSaveData = False
                Exit Function
            End If

        End If


        ' Months/Year has no default. A blank value skips the check, and an unparsable value
        ' becomes 0 and passes. Only values above 12 fail.
        If txtMonthYear.Text.Trim <> "" Then

            Dim dblMonthYr As Double = 0
            Try
                dblMonthYr = CDbl(txtMonthYear.Text)
            Catch ex As Exception

            End Try
            If dblMonthYr > 12 Then
                DisplayMessage("The Months/Year cannot be greater than 12.")
                MessageBox.Show("The Months/Year cannot be greater than 12.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtMonthYear.Focus()
                ValidSaveData = False
                Exit Function
            End If
        End If


        ' A blank Days/Year is set to 0 through ClipText. Entered values above 366 fail, while an
        ' unparsable entry becomes 0 and passes.
        If txtDaysYear.Text.Trim = "" Then
            txtDaysYear.ClipText = "0"
        Else
            Dim dblDaysYr As Double = 0
            Try
                dblDaysYr = CDbl(txtDaysYear.Text)
            Catch ex As Exception

            End Try
            If dblDaysYr > 366 Then
                DisplayMessage("The Days/Year cannot be greater than 366.")
                MessageBox.Show("The Days/Year cannot be greater than 366.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtDaysYear.Focus()
                ValidSaveData = False
                Exit Function
            End If
        End If

        ' A blank Days/Week defaults to 5. Entered values above 7 fail, and an unparsable entry
        ' becomes 0 and passes.
        If txtDaysWeek.Text.Trim = "" Then
            txtDaysWeek.ClipText = "5"
        Else
            Dim dblDaysWeek As Double = 0
            Try
                dblDaysWeek = CDbl(txtDaysWeek.Text)
            Catch ex As Exception

            End Try
            If dblDaysWeek > 7 Then
                DisplayMessage("The Days/Week cannot be greater than 7.")
                MessageBox.Show("The Days/Week cannot be greater than 7.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtDaysWeek.Focus()
                ValidSaveData = False
                Exit Function
            End If
        End If

        ' The three credential codes are read before any comparison, so a duplicate anywhere in
        ' the set can be found.
        Dim strCredential1 As String = ""
        Try
            strCredential1 = GetSelectedValue(cboCredentials1)
        Catch ex As Exception

        End Try

        Dim strCredential2 As String = ""
        Try
            strCredential2 = GetSelectedValue(cboCredentials2)
        Catch ex As Exception

        End Try


        Dim strCredential3 As String = ""
        Try
            strCredential3 = GetSelectedValue(cboCredentials3)
        Catch ex As Exception

        End Try

        ' Three pairwise comparisons (1-2, 1-3, 2-3) cover every pair of credentials. Blank
        ' earlier entries are skipped, so several empty slots are not reported as duplicates.
        ' Comparisons are not trimmed, and focus goes to the later slot of the clashing pair.
        If strCredential1.Trim <> "" Then
            If strCredential1 = strCredential2 Then
                DisplayMessage("Duplicate Credentials are entered.")
                MessageBox.Show("Duplicate Credentials are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboCredentials2.Focus()
                ValidSaveData = False
                Exit Function
            ElseIf strCredential1 = strCredential3 Then
                DisplayMessage("Duplicate Credentials are entered.")
                MessageBox.Show("Duplicate Credentials are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboCredentials3.Focus()
                ValidSaveData = False
                Exit Function
            End If
        End If

        If strCredential2.Trim <> "" Then
            If strCredential2 = strCredential3 Then
                DisplayMessage("Duplicate Credentials are entered.")
                MessageBox.Show("Duplicate Credentials are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboCredentials3.Focus()
                ValidSaveData = False
                Exit Function
            End If
        End If

        ' Degree types are read the same way, each in its own Try.
        Dim strDegreeType1 As String = ""
        Try
            strDegreeType1 = GetSelectedValue(cboEDDegree1)
        Catch ex As Exception

        End Try

        Dim strDegreeType2 As String = ""
        Try
            strDegreeType2 = GetSelectedValue(cboEDDegree2)
        Catch ex As Exception

        End Try

        Dim strDegreeType3 As String = ""
        Try
            strDegreeType3 = GetSelectedValue(cboEDDegree3)
        Catch ex As Exception

        End Try

        ' Same three-pair rule as the credentials. Two separate If blocks are used, but each
        ' failure exits, so only the first clash (1-2 before 1-3) is reported.
        If strDegreeType1.Trim <> "" Then
            If strDegreeType1 = strDegreeType2 Then
                DisplayMessage("Duplicate Degree Types are entered.")
                MessageBox.Show("Duplicate Degree Types are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboEDDegree2.Focus()
                ValidSaveData = False
                Exit Function
            End If

            If strDegreeType1 = strDegreeType3 Then
                DisplayMessage("Duplicate Degree Types are entered.")
                MessageBox.Show("Duplicate Degree Types are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboEDDegree3.Focus()
                ValidSaveData = False
                Exit Function
            End If
        End If

        If strDegreeType2.Trim <> "" Then
            If strDegreeType2 = strDegreeType3 Then
                DisplayMessage("Duplicate Degree Types are entered.")
                MessageBox.Show("Duplicate Degree Types are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboEDDegree3.Focus()
                ValidSaveData = False
                Exit Function
            End If
        End If

        ' Six subject codes are read before comparing. A failed read leaves that slot empty, which
        ' the checks below skip when it is the earlier slot of a pair.
        Dim strSubject1 As String = ""
        Try
            strSubject1 = GetSelectedValue(cboSubject1)
        Catch ex As Exception

        End Try

        Dim strSubject2 As String = ""
        Try
            strSubject2 = GetSelectedValue(cboSubject2)
        Catch ex As Exception

        End Try

        Dim strSubject3 As String = ""
        Try
            strSubject3 = GetSelectedValue(cboSubject3)
        Catch ex As Exception

        End Try

        Dim strSubject4 As String = ""
        Try
            strSubject4 = GetSelectedValue(cboSubject4)
        Catch ex As Exception

        End Try

        Dim strSubject5 As String = ""
        Try
            strSubject5 = GetSelectedValue(cboSubject5)
        Catch ex As Exception

        End Try

        Dim strSubject6 As String = ""
        Try
            strSubject6 = GetSelectedValue(cboSubject6)
        Catch ex As Exception

        End Try



        ' Subject 1 is compared with subjects 2 to 6, and the first match found puts focus on that
        ' later slot. For example, subjects 1 and 4 both "1234" focus cboSubject4, even if subject
        ' 2 also matches subject 3.
        If strSubject1.Trim <> "" Then
            ' A trimmed "0000" in the earlier slot is exempt, the same as blank, so several slots
            ' may hold "0000" without a duplicate error.
            If strSubject1.Trim <> "0000" Then
                If strSubject1 = strSubject2 Then
                    DisplayMessage("Duplicate Subjects are entered.")
                    MessageBox.Show("Duplicate Subjects are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    cboSubject2.Focus()
                    ValidSaveData = False
                    Exit Function
                ElseIf strSubject1 = strSubject3 Then
                    DisplayMessage("Duplicate Subjects are entered.")
                    MessageBox.Show("Duplicate Subjects are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    cboSubject3.Focus()
                    ValidSaveData = False
                    Exit Function
                ElseIf strSubject1 = strSubject4 Then
                    DisplayMessage("Duplicate Subjects are entered.")
                    MessageBox.Show("Duplicate Subjects are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    cboSubject4.Focus()
                    ValidSaveData = False
                    Exit Function
                ElseIf strSubject1 = strSubject5 Then
                    DisplayMessage("Duplicate Subjects are entered.")
                    MessageBox.Show("Duplicate Subjects are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    cboSubject5.Focus()
                    ValidSaveData = False
                    Exit Function
                ElseIf strSubject1 = strSubject6 Then
                    DisplayMessage("Duplicate Subjects are entered.")
                    MessageBox.Show("Duplicate Subjects are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    cboSubject6.Focus()
                    ValidSaveData = False
                    Exit Function
                End If
            End If
        End If


        ' Subject 2 against 3 to 6, with the same blank and "0000" exemptions. Together the blocks
        ' for subjects 1 to 5 compare all 15 pairs once.
        If strSubject2.Trim <> "" Then
            If strSubject2.Trim <> "0000" Then
                If strSubject2 = strSubject3 Then
                    DisplayMessage("Duplicate Subjects are entered.")
                    MessageBox.Show("Duplicate Subjects are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    cboSubject3.Focus()
                    ValidSaveData = False
                    Exit Function
                ElseIf strSubject2 = strSubject4 Then
                    DisplayMessage("Duplicate Subjects are entered.")
                    MessageBox.Show("Duplicate Subjects are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    cboSubject4.Focus()
                    ValidSaveData = False
                    Exit Function
                ElseIf strSubject2 = strSubject5 Then
                    DisplayMessage("Duplicate Subjects are entered.")
                    MessageBox.Show("Duplicate Subjects are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    cboSubject5.Focus()
                    ValidSaveData = False
                    Exit Function
                ElseIf strSubject2 = strSubject6 Then
                    DisplayMessage("Duplicate Subjects are entered.")
                    MessageBox.Show("Duplicate Subjects are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    cboSubject6.Focus()
                    ValidSaveData = False
                    Exit Function
                End If

            End If
        End If


        If strSubject3.Trim <> "" Then
            If strSubject3.Trim <> "0000" Then
                If strSubject3 = strSubject4 Then
                    DisplayMessage("Duplicate Subjects are entered.")
                    MessageBox.Show("Duplicate Subjects are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    cboSubject4.Focus()
                    ValidSaveData = False
                    Exit Function
                ElseIf strSubject3 = strSubject5 Then
                    DisplayMessage("Duplicate Subjects are entered.")
                    MessageBox.Show("Duplicate Subjects are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    cboSubject5.Focus()
                    ValidSaveData = False
                    Exit Function
                ElseIf strSubject3 = strSubject6 Then
                    DisplayMessage("Duplicate Subjects are entered.")
                    MessageBox.Show("Duplicate Subjects are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    cboSubject6.Focus()
                    ValidSaveData = False
                    Exit Function
                End If

            End If
        End If

        If strSubject4.Trim <> "" Then
            If strSubject4.Trim <> "0000" Then
                If strSubject4 = strSubject5 Then
                    DisplayMessage("Duplicate Subjects are entered.")
                    MessageBox.Show("Duplicate Subjects are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    cboSubject5.Focus()
                    ValidSaveData = False
                    Exit Function
                ElseIf strSubject4 = strSubject6 Then
                    DisplayMessage("Duplicate Subjects are entered.")
                    MessageBox.Show("Duplicate Subjects are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    cboSubject6.Focus()
                    ValidSaveData = False
                    Exit Function
                End If
            End If

        End If
        ' The last pair, 5 against 6, completes the subject checks.
        If strSubject5.Trim <> "" Then
            If strSubject5.Trim <> "0000" Then
                If strSubject5 = strSubject6 Then
                    DisplayMessage("Duplicate Subjects are entered.")
                    MessageBox.Show("Duplicate Subjects are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    cboSubject6.Focus()
                    ValidSaveData = False
                    Exit Function
                End If
            End If
        End If

        ' The three skill codes follow the same read-then-compare pattern as the credentials.
        Dim strSkills1 As String = ""
        Try
            strSkills1 = GetSelectedValue(cboSkills1)
        Catch ex As Exception

        End Try

        Dim strSkills2 As String = ""
        Try
            strSkills2 = GetSelectedValue(cboSkills2)
        Catch ex As Exception

        End Try

        Dim strSkills3 As String = ""
        Try
            strSkills3 = GetSelectedValue(cboSkills3)
        Catch ex As Exception

        End Try


        ' Pairs 1-2 and 1-3 here and 2-3 below. Blank earlier entries are skipped, and focus goes
        ' to the later duplicate.
        If strSkills1.Trim <> "" Then
            If strSkills1 = strSkills2 Then
                DisplayMessage("Duplicate Skill Types are entered.")
                MessageBox.Show("Duplicate Skill Types are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboSkills2.Focus()
                ValidSaveData = False
                Exit Function

            ElseIf strSkills1 = strSkills3 Then
                DisplayMessage("Duplicate Skill Types are entered.")
                MessageBox.Show("Duplicate Skill Types are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboSkills3.Focus()
                ValidSaveData = False
                Exit Function

            End If

        End If

        If strSkills2.Trim <> "" Then
            If strSkills2 = strSkills3 Then
                DisplayMessage("Duplicate Skill Types are entered.")
                MessageBox.Show("Duplicate Skill Types are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboSkills3.Focus()
                ValidSaveData = False
                Exit Function
            End If
        End If

        ' Six test codes are read and then compared in all 15 pairs. Unlike subjects, there is no
        ' "0000" exemption, only the blank one.
        Dim strTestCode1 As String = ""
        Try
            strTestCode1 = GetSelectedValue(cboTest1)
        Catch ex As Exception

        End Try

        Dim strTestCode2 As String = ""
        Try
            strTestCode2 = GetSelectedValue(cboTest2)
        Catch ex As Exception

        End Try

        Dim strTestCode3 As String = ""
        Try
            strTestCode3 = GetSelectedValue(cboTest3)
        Catch ex As Exception

        End Try

        Dim strTestCode4 As String = ""
        Try
            strTestCode4 = GetSelectedValue(cboTest4)
        Catch ex As Exception

        End Try

        Dim strTestCode5 As String = ""
        Try
            strTestCode5 = GetSelectedValue(cboTest5)
        Catch ex As Exception

        End Try

        Dim strTestCode6 As String = ""
        Try
            strTestCode6 = GetSelectedValue(cboTest6)
        Catch ex As Exception

        End Try


        ' Test 1 against tests 2 to 6. The ElseIf chain reports only the first match for this
        ' slot.
        If strTestCode1.Trim <> "" Then
            If strTestCode1 = strTestCode2 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboTest2.Focus()
                ValidSaveData = False
                Exit Function
            ElseIf strTestCode1 = strTestCode3 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboTest3.Focus()
                ValidSaveData = False
                Exit Function
            ElseIf strTestCode1 = strTestCode4 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboTest4.Focus()
                ValidSaveData = False
                Exit Function
            ElseIf strTestCode1 = strTestCode5 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboTest5.Focus()
                ValidSaveData = False
                Exit Function
            ElseIf strTestCode1 = strTestCode6 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboTest6.Focus()
                ValidSaveData = False
                Exit Function
            End If
        End If

        If strTestCode2.Trim <> "" Then
            If strTestCode2 = strTestCode3 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboTest3.Focus()
                ValidSaveData = False
                Exit Function
            ElseIf strTestCode2 = strTestCode4 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboTest4.Focus()
                ValidSaveData = False
                Exit Function
            ElseIf strTestCode2 = strTestCode5 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboTest5.Focus()
                ValidSaveData = False
                Exit Function
            ElseIf strTestCode2 = strTestCode6 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboTest6.Focus()
                ValidSaveData = False
                Exit Function
            End If
        End If

        If strTestCode3.Trim <> "" Then
            If strTestCode3 = strTestCode4 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboTest4.Focus()
                ValidSaveData = False
                Exit Function
            ElseIf strTestCode3 = strTestCode5 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboTest5.Focus()
                ValidSaveData = False
                Exit Function
            ElseIf strTestCode3 = strTestCode6 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboTest6.Focus()
                ValidSaveData = False
                Exit Function
            End If
        End If

        If strTestCode4.Trim <> "" Then
            If strTestCode4 = strTestCode5 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboTest5.Focus()
                ValidSaveData = False
                Exit Function
            ElseIf strTestCode4 = strTestCode6 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboTest6.Focus()
                ValidSaveData = False
                Exit Function
            End If
        End If

        If strTestCode5.Trim <> "" Then
            If strTestCode5 = strTestCode6 Then
                DisplayMessage("Duplicate Test Codes are entered.")
                MessageBox.Show("Duplicate Test Codes are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboTest6.Focus()
                ValidSaveData = False
                Exit Function
            End If
        End If

        ' The three experience codes are compared pairwise like the credentials and skills.
        Dim strExpCode1 As String = ""
        Try
            strExpCode1 = GetSelectedValue(cboExperience1)
        Catch ex As Exception

        End Try

        Dim strExpCode2 As String = ""
        Try
            strExpCode2 = GetSelectedValue(cboExperience2)
        Catch ex As Exception

        End Try

        Dim strExpCode3 As String = ""
        Try
            strExpCode3 = GetSelectedValue(cboExperience3)
        Catch ex As Exception

        End Try


        ' Pairs 1-2 and 1-3 are checked here, and 2-3 below, with the same blank exemption for the
        ' earlier slot.
        If strExpCode1.Trim <> "" Then
            If strExpCode1 = strExpCode2 Then
                DisplayMessage("Duplicate Experience Codes are entered.")
                MessageBox.Show("Duplicate Experience Codes are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboExperience2.Focus()
                ValidSaveData = False
                Exit Function
            ElseIf strExpCode1 = strExpCode3 Then
                DisplayMessage("Duplicate Experience Codes are entered.")
                MessageBox.Show("Duplicate Experience Codes are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboExperience3.Focus()
                ValidSaveData = False
                Exit Function
            End If
        End If

        If strExpCode2.Trim <> "" Then
            If strExpCode2 = strExpCode3 Then
                DisplayMessage("Duplicate Experience Codes are entered.")
                MessageBox.Show("Duplicate Experience Codes are entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cboExperience3.Focus()
                ValidSaveData = False
                Exit Function
            End If
        End If

        'validate account information
        Dim booLineHasAccount As Boolean = False
        ' The first grid pass checks each account line on its own: account validity, percent range
        ' and dates. Totals and the record-level check are done in the second pass further down.
        Dim intIndex As Integer = 0

        ' The grid is always scanned as exactly 24 lines, 0 to 23. An exception while reading a
        ' row is caught, leaving that line's account empty so it is skipped.
        For intIndex = 0 To 23

            Dim strAcctClass As String = ""

            Try
                ' CType to String of an empty cell value gives Nothing, and the IsNothing check
                ' below then skips the line.
                strAcctClass = CType(grdMain.Rows(intIndex).Cells(CAccount).Value, String)
            Catch ex As Exception

            End Try
            ' The account text goes through internalAcctControl, and the line is treated as having
            ' no account when the control's ClipText comes back empty. This lets mask-only text
            ' count as blank.
            If Not IsNothing(strAcctClass) Then
                internalAcctControl.Text = strAcctClass
                If internalAcctControl.ClipText = "" Then
                    strAcctClass = ""

                End If
                ' booLineHasAccount records that at least one line holds an account. It drives the
                ' "at least one account" rule after the loop.
                If strAcctClass <> "" Then
                    booLineHasAccount = True
                    'Validate that the account class exists
                    'and that the begin and end dates are 
                    'within bounds.

                    'first validate the FORMS control
                    ValidateAccount.cd(CurrentDistrict, CurrentYear2Digits, strAcctClass, False)
                    ' ValidateAccount reports its outcome through ValidAccount and ErrorMessage
                    ' after each call. The first invalid account stops the scan, and the message
                    ' uses the 1-based line number (intIndex + 1).
                    If ValidateAccount.ValidAccount = False Then
                        grdMain.GotoCell(intIndex, 4, True)
                        grdMain.CurrentCell = grdMain.Rows(intIndex).Cells(CAccount)
                        DisplayMessage("Account Line " & (intIndex + 1).ToString & " error: " & ValidateAccount.ErrorMessage)
                        MessageBox.Show("Account Line " & (intIndex + 1).ToString & " error: " & ValidateAccount.ErrorMessage, ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        grdMain.Focus()
                        ValidSaveData = False
                        Exit Function
                    Else
                        'main account structer has been validated correctly or
                        'the POCV user security is not in use therefore there is
                        'no need to validate the POCV structure.

                        If _USERSEC_PP0022.ValidateObject Then
                            ' The object-level check runs only when _USERSEC_PP0022.ValidateObject
                            ' is set, and passes UsePOCVUsersec along. Its result is read from the
                            ' same ValidAccount and ErrorMessage properties.
                            ValidateAccount.ValidateAccountObject(CurrentDistrict, CurrentYear2Digits, strAcctClass, _USERSEC_PP0022.UsePOCVUsersec)
                            If ValidateAccount.ValidAccount = False Then
                                grdMain.GotoCell(intIndex, 4, True)
                                grdMain.CurrentCell = grdMain.Rows(intIndex).Cells(CAccount)
                                DisplayMessage("Account Line " & (intIndex + 1).ToString & " error: " & ValidateAccount.ErrorMessage)
                                MessageBox.Show("Account Line " & (intIndex + 1).ToString & " error: " & ValidateAccount.ErrorMessage, ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                grdMain.Focus()
                                ValidSaveData = False
                                Exit Function
                            End If
                        End If
                    End If

                    Dim strPercent As String = ""

                    Try
                        ' The percent is read from the same row. A missing value stays Nothing or
                        ' empty and is handled by the conversion below.
                        strPercent = CType(grdMain.Rows(intIndex).Cells(CPercent).Value, String)
                    Catch ex As Exception

                    End Try

                    Dim dblPercent As Double = 0
                    Try
                        ' Here, unlike the earlier numeric fields, a percent that will not convert
                        ' is an error rather than 0. A blank or Nothing percent on a line that has
                        ' an account therefore fails this conversion and is reported as invalid.
                        dblPercent = CDbl(strPercent)
                    Catch ex As Exception
                        grdMain.GotoCell(intIndex, 1, True)
                        grdMain.CurrentCell = grdMain.Rows(intIndex).Cells(CPercent)
                        DisplayMessage("Account Line " & (intIndex + 1).ToString & " has an invalid percent entered.")
                        MessageBox.Show("Account Line " & (intIndex + 1).ToString & " has an invalid percent entered.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        grdMain.Focus()
                        ValidSaveData = False
                        Exit Function
                    End Try
                    ' Each line's percent must lie between 0 and 100 inclusive. The date checks
                    ' only run for lines whose percent is in range.
                    If dblPercent > 100 Then
                        grdMain.GotoCell(intIndex, 1, True)
                        grdMain.CurrentCell = grdMain.Rows(intIndex).Cells(CPercent)
                        DisplayMessage("Account Line " & (intIndex + 1).ToString & " error: the Percent cannot be greater than 100 percent.")
                        MessageBox.Show("Account Line " & (intIndex + 1).ToString & " error: the Percent cannot be greater than 100 percent.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        grdMain.Focus()
                        ValidSaveData = False
                        Exit Function
                    ElseIf dblPercent < 0 Then
                        grdMain.GotoCell(intIndex, 1, True)
                        grdMain.CurrentCell = grdMain.Rows(intIndex).Cells(CPercent)
                        DisplayMessage("Account Line " & (intIndex + 1).ToString & " error: the Percent cannot be less than zero.")
                        MessageBox.Show("Account Line " & (intIndex + 1).ToString & " error: the Percent cannot be less than zero.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        grdMain.Focus()
                        ValidSaveData = False
                        Exit Function
                    Else
                        ' Validate that the FROMDATE and THRUDATE fall within
                        'the begin and end dates of the fiscal year.
                        Dim strFromDate As String = ""

                        Try
                            strFromDate = CType(grdMain.Rows(intIndex).Cells(CStart).Value, String)
                            If IsDate(strFromDate) Then
                                If Not isZeroDate(CDate(strFromDate)) Then
                                    If IsDateBeforeFiscalYear(CurrentYear2Digits, CDate(strFromDate)) Then
                                        ' A start date before the fiscal year is replaced in this
                                        ' local string by startDate. The in-year check below then
                                        ' passes for lines that began in an earlier year, while
                                        ' the grid cell keeps the value the user typed.
                                        strFromDate = startDate.ToShortDateString
                                    End If
                                End If
                            End If
                        Catch ex As Exception

                        End Try
                        ' Anything that is not a date is blanked, so the date checks below skip it
                        ' instead of failing.
                        If IsDate(strFromDate) = False Then
                            strFromDate = ""
                        End If
                        Dim strToDate As String = ""

                        Try
                            strToDate = ""
                            ' If the cell's Value is Nothing, the call to ToString throws and the
                            ' Catch leaves strToDate empty, so the line is treated as having no
                            ' end date.
                            If Not String.IsNullOrEmpty(grdMain.Rows(intIndex).Cells(CEnd).Value.ToString) Then
                                strToDate = grdMain.Rows(intIndex).Cells(CEnd).Value.ToString
                            End If
                            If IsDate(strToDate) Then
                                If Not isZeroDate(CDate(strToDate)) Then
                                    If IsDateAfterFiscalYear(CurrentYear2Digits, CDate(strToDate)) Then
                                        ' An end date after the fiscal year is replaced by
                                        ' endDate, again only locally. The order check below then
                                        ' compares against the fiscal year end instead of the
                                        ' typed date.
                                        strToDate = endDate.ToShortDateString
                                    End If
                                End If
                            End If
                        Catch ex As Exception

                        End Try
                        ' As with the start date, an end value that is not a date is blanked and
                        ' skipped.
                        If IsDate(strToDate) = False Then
                            strToDate = ""
                        End If
                        ' The start date must lie inside the fiscal year. Since dates before the
                        ' year were already moved to startDate, in practice this rejects start
                        ' dates after the year.
                        If IsDate(strFromDate) Then
                            Dim varFromDate As Date
                            Try
                                varFromDate = CDate(strFromDate)
                            Catch ex As Exception
                                grdMain.GotoCell(intIndex, 5, True)
                                grdMain.CurrentCell = grdMain.Rows(intIndex).Cells(CStart)
                                DisplayMessage("Account Line " & (intIndex + 1).ToString & " error: Invalid Start date.")
                                MessageBox.Show("Account Line " & (intIndex + 1).ToString & " error: Invalid Start date.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                grdMain.Focus()
                                ValidSaveData = False
                                Exit Function
                            End Try
                            ' ZERO_DATE counts as no start date and skips both the fiscal-year
                            ' check and the start/end order check.
                            If Not isZeroDate(varFromDate) Then
                                If Not IsDateInFiscalYear(CurrentYear2Digits, varFromDate) Then
                                    grdMain.GotoCell(intIndex, 5, True)
                                    grdMain.CurrentCell = grdMain.Rows(intIndex).Cells(CStart)
                                    DisplayMessage("Account Line " & (intIndex + 1).ToString & " error: The start date must be within fiscal year " + CurrentYear2Digits + ".")
                                    MessageBox.Show("Account Line " & (intIndex + 1).ToString & " error: The start date must be within fiscal year " + CurrentYear2Digits + ".", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    grdMain.Focus()
                                    ValidSaveData = False
                                    Exit Function
                                End If
                            End If
                            If IsDate(strToDate) Then
                                Dim varToDate As Date
                                Try
                                    varToDate = CDate(strToDate)
                                Catch ex As Exception
                                    grdMain.GotoCell(intIndex, 6, True)
                                    grdMain.CurrentCell = grdMain.Rows(intIndex).Cells(CEnd)
                                    DisplayMessage("Account Line " & (intIndex + 1).ToString & " error: Invalid end date.")
                                    MessageBox.Show("Account Line " & (intIndex + 1).ToString & " error: Invalid end date.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    grdMain.Focus()
                                    ValidSaveData = False
                                    Exit Function
                                End Try
                                ' The order check uses the adjusted dates. For example, a start
                                ' date after the fiscal year end fails the in-year check above
                                ' before it gets here, and an end date after the year, moved to
                                ' endDate, is compared with the in-year start date.
                                If Not isZeroDate(varFromDate) Then
                                    If Not isZeroDate(varToDate) Then
                                        If varFromDate > varToDate Then
                                            grdMain.GotoCell(intIndex, 6, True)
                                            grdMain.CurrentCell = grdMain.Rows(intIndex).Cells(CEnd)
                                            DisplayMessage("Account Line " & (intIndex + 1).ToString & " error: The start date cannot be greater than the end date.")
                                            MessageBox.Show("Account Line " & (intIndex + 1).ToString & " error: The start date cannot be greater than the end date.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                            ' Among the grid errors, only this start/end order
                                            ' error sets _booDisplayedGridError.
                                            _booDisplayedGridError = True
                                            grdMain.Focus()
                                            ValidSaveData = False
                                            Exit Function
                                        End If
                                    End If
                                End If
                            End If
                        End If
                        ' This end-date check runs whether or not a start date is present. After
                        ' the earlier adjustment, only end dates before the fiscal year can fail
                        ' here.
                        If IsDate(strToDate) Then
                            Dim varToDate As Date
                            Try
                                varToDate = CDate(strToDate)
                            Catch ex As Exception
                                grdMain.GotoCell(intIndex, 6, True)
                                grdMain.CurrentCell = grdMain.Rows(intIndex).Cells(CEnd)
                                DisplayMessage("Account Line " & (intIndex + 1).ToString & " error: Invalid end date.")
                                MessageBox.Show("Account Line " & (intIndex + 1).ToString & " error: Invalid end date.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                grdMain.Focus()
                                ValidSaveData = False
                                Exit Function
                            End Try
                            If Not isZeroDate(varToDate) Then
                                ' An end date before the fiscal year fails. End dates after the
                                ' year were already replaced by endDate, so they never reach this
                                ' error.
                                If IsDateBeforeFiscalYear(CurrentYear2Digits, varToDate) Then
                                    grdMain.GotoCell(intIndex, 6, True)
                                    grdMain.CurrentCell = grdMain.Rows(intIndex).Cells(CEnd)
                                    DisplayMessage("Account Line " & (intIndex + 1).ToString & " error: The end date must not be prior to fiscal year " + CurrentYear2Digits + ".")
                                    MessageBox.Show("Account Line " & (intIndex + 1).ToString & " error: The end date must not be prior to fiscal year " + CurrentYear2Digits + ".", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    grdMain.Focus()
                                    ValidSaveData = False
                                    Exit Function
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next intIndex

        ' No account line at all is only an error when _USERSEC_PP0022.ValidateAccount is set.
        ' Without that permission a position may be saved with an empty distribution.
        If Not booLineHasAccount Then
            If _USERSEC_PP0022.ValidateAccount Then
                DisplayMessage("You must enter at least one account on the account distribution screen.")
                MessageBox.Show("You must enter at least one account on the account distribution screen.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ValidSaveData = False
                Exit Function
            End If
        End If

        ' The second pass builds D_POSITION_ACCT entries for the record-level check and sums the
        ' active percentages. It only runs when at least one line has an account and
        ' ValidateAccount is set.
        If booLineHasAccount Then
            If _USERSEC_PP0022.ValidateAccount Then
                'validate the D_POSTION_ACCT record for 
                'a multiple key error.
                Dim varAcct() As D_POSITION_ACCT = Nothing
                intIndex = 0
                Dim booIncludeInSum As Boolean
                ' intCount starts at -1 so that the first account line becomes element 0 after the
                ' increment.
                Dim intCount As Integer = -1

                For intIndex = 0 To 23
                    ' booIncludeInSum is reset for every row, so a line only counts toward the
                    ' total when its own dates qualify.
                    booIncludeInSum = False
                    Dim strAcctClass As String = ""
                    Try
                        ' This pass reads cells through grdMain.GetCellValue rather than
                        ' Rows().Cells().Value as the first pass does.
                        strAcctClass = grdMain.GetCellValue(CAccount, intIndex)
                    Catch ex As Exception

                    End Try
                    If Not IsNothing(strAcctClass) Then
                        internalAcctControl.Text = strAcctClass
                        ' The same ClipText test as the first pass decides which lines become
                        ' entries, so the array holds one element for each line that has an
                        ' account.
                        If internalAcctControl.ClipText <> "" Then
                            intCount += 1
                            ReDim Preserve varAcct(intCount)
                            ' District, year and code are copied from _PositionRecord into every
                            ' entry. Entries differ only in account class, dates, percent and the
                            ' X column.
                            varAcct(intCount).Dist = _PositionRecord.RefDi
                            varAcct(intCount).Year = _PositionRecord.RefYear
                            varAcct(intCount).Code = _PositionRecord.Code
                            internalAcctControl.Text = strAcctClass
                            ' The account is stored as the control's ClipText, not the raw cell
                            ' text.
                            varAcct(intCount).Acctclass = internalAcctControl.ClipText
                            Dim strDate As String = ""
                            Try
                                ' An end date that is missing, Nothing or not a date is stored as
                                ' ZERO_DATE. Unlike the first pass, the date is not moved to the
                                ' fiscal year end here.
                                If Not String.IsNullOrEmpty(grdMain.Rows(intIndex).Cells(CEnd).Value.ToString) Then
                                    strDate = grdMain.GetCellValue(CEnd, intIndex).ToString
                                End If
                            Catch ex As Exception

                            End Try
                            If Not IsDate(strDate) Then
                                varAcct(intCount).DateEnd = ZERO_DATE
                            Else
                                varAcct(intCount).DateEnd = CDate(strDate)
                            End If
                            Dim strDate1 As String = ""
                            Try
                                strDate1 = grdMain.GetCellValue(CStart, intIndex)
                            Catch ex As Exception

                            End Try
                            ' The start date likewise becomes ZERO_DATE when it is not a date, and
                            ' is stored as typed otherwise.
                            If Not IsDate(strDate1) Then
                                varAcct(intCount).DateStart = ZERO_DATE
                            Else
                                varAcct(intCount).DateStart = CDate(strDate1)
                            End If

                            ' A line counts toward the total only if it is active on nowDate: its
                            ' start is empty or on or before nowDate, and its end is empty or on
                            ' or after nowDate. For example, 60% and 40% active lines total 100
                            ' and pass, and a third 50% line that ended before nowDate is left
                            ' out.
                            If isZeroDate(varAcct(intCount).DateStart) OrElse varAcct(intCount).DateStart <= nowDate Then
                                If isZeroDate(varAcct(intCount).DateEnd) OrElse varAcct(intCount).DateEnd >= nowDate Then
                                    booIncludeInSum = True
                                End If
                            End If

                            Dim strPercent As String = ""

                            Try
                                strPercent = grdMain.GetCellValue(CPercent, intIndex)
                                If IsNothing(strPercent) Then
                                    strPercent = ""
                                End If
                            Catch ex As Exception

                            End Try
                            ' A blank percent is stored as 0 and adds nothing to the total.
                            If strPercent.Trim = "" Then
                                varAcct(intCount).Percent = 0

                            Else
                                ' The percent is stored as Double and added to the total as
                                ' Decimal, so the check below compares an exact Decimal sum.
                                varAcct(intCount).Percent = CDbl(strPercent)
                                If booIncludeInSum Then
                                    varTotalPercent += CDec(varAcct(intCount).Percent)
                                End If
                            End If
                            Dim str As String = ""
                            Try
                                ' The X column value is stored as WkLocFlag, and a Nothing value
                                ' becomes a single space.
                                str = grdMain.GetCellValue(CXColumn, intIndex)
                            Catch ex As Exception

                            End Try
                            If IsNothing(str) Then
                                varAcct(intCount).WkLocFlag = " "
                            Else
                                varAcct(intCount).WkLocFlag = str
                            End If

                        End If
                    End If
                Next

                'validate that the percent total is 100%

                If varTotalPercent <> 100 Then
                    ' The total must be exactly 100. For example, three active lines of 33.33
                    ' total 99.99 and fail, as does any sum above 100. On failure the accounts tab
                    ' is selected before focus goes to the grid.
                    DisplayMessage(" error: the Account Distribution total percent must equal 100%.")

                    MessageBox.Show(" error: the total percent must equal 100%.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    TabAddresses.SelectedTab = tabAccounts
                    grdMain.Focus()
                    ValidSaveData = False
                    Exit Function
                End If

                ' ValidateAccountRecord works on the collected entries and reports through
                ' _booValidatedSuccessful and _booValidateError, which are read right after the
                ' call. The trimmed error text is shown as the message.
                ValidateAccountRecord(varAcct)
                If _booValidatedSuccessful = False Then
                    DisplayMessage(_booValidateError.Trim)
                    MessageBox.Show(_booValidateError.Trim, ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ValidSaveData = False
                    Exit Function
                End If
            End If
        End If
        ' The last four rules each sit in a Try whose Catch returns False without any message. An
        ' unreadable value therefore blocks the save silently, for example a blank multiplier that
        ' CDbl cannot convert.
        Try
            If chkMultiplierEnabled.Checked = True Then
                ' With the multiplier enabled the amount must be above zero, so 0 or a negative
                ' amount fails with a message.
                If CDbl(txtFTEMultiplier.Text) <= 0 Then
                    DisplayMessage("If the FTE Multiplier is enabled, then the FTE Multiplier amount must be greater than zero.")
                    MessageBox.Show("If the FTE Multiplier is enabled, then the FTE Multiplier amount must be greater than zero.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txtFTEMultiplier.Focus()
                    ValidSaveData = False
                    Exit Function
                End If

            End If
        Catch ex As Exception
            ValidSaveData = False
            Exit Function
        End Try

        Try
            ' With the multiplier enabled, the status may only be blank, O or S. For example,
            ' status "A" fails with a message.
            If chkMultiplierEnabled.Checked Then
                Dim strCboStatus As String = ""
                ' If cboStatus has no selected value, ToString throws and the Catch below returns
                ' False with no message.
                strCboStatus = cboStatus.SelectedValue.ToString.Trim
                If strCboStatus <> "" And strCboStatus <> "O" And strCboStatus <> "S" Then

                    DisplayMessage("If the FTE Multiplier is enabled, then the status must be space, O or S.")
                    MessageBox.Show("If the FTE Multiplier is enabled, then the status must be space, O or S.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    cboStatus.Focus()
                    ValidSaveData = False
                    Exit Function

                End If

            End If
        Catch ex As Exception
            ValidSaveData = False
            Exit Function
        End Try

        Try
            ' With job sharing "N" the multiplier must be a whole number. Decimal.Truncate drops
            ' the fraction, so 2.5 becomes 2, differs from 2.5 and fails, while 3.0000 passes. A
            ' multiplier that CDec cannot read ends in the silent Catch.
            If cboJobSharing.SelectedValue.ToString.Trim = "N" Then
                Dim dcmlFteMultiplier As Decimal = CDec(txtFTEMultiplier.Text)
                If Decimal.Truncate(dcmlFteMultiplier) <> dcmlFteMultiplier Then
                    DisplayMessage("If Job Sharing is set to N, then the FTE Multiplier cannot have a fractional amount.")
                    MessageBox.Show("If Job Sharing is set to N, then the FTE Multiplier cannot have a fractional amount.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txtFTEMultiplier.Focus()
                    ValidSaveData = False
                    Exit Function
                End If
            End If
        Catch ex As Exception
            ValidSaveData = False
            Exit Function
        End Try

        Try
            ' Status "S" requires an FTE of exactly zero. This runs after the blank-FTE default,
            ' so an FTE left blank has already become 1.0000 and fails here.
            If cboStatus.SelectedValue.ToString.Trim = "S" Then

                Dim dcmlFTE As Decimal = 0
                Try
                    ' An FTE that CDec cannot read stays 0 and passes the rule.
                    dcmlFTE = CDec(txtFTE.Text)
                Catch ex As Exception
                    'leave it zero
                End Try
                If dcmlFTE <> 0 Then
                    DisplayMessage("If the Status is S, then the FTE must be zero.")
                    MessageBox.Show("If the Status is S, then the FTE must be zero.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txtFTE.Focus()
                    ValidSaveData = False
                    Exit Function
                End If
            End If
        Catch ex As Exception
            ValidSaveData = False
            Exit Function
        End Try


        ' Reached only when every check above has passed and any date warning prompt was answered
        ' with OK.
        ValidSaveData = True

    End Function

End Class
