Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Partial Public Class frmDAPMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile
    ''' <summary>
    ''' Collects every field on the form into a position record, then adds it in insert mode or
    ''' rewrites it in update mode, together with its funding accounts. It always returns Nothing.
    ''' Callers read _booRecordUpdated, which is True only when both the position and its accounts
    ''' were written.
    ''' </summary>
    Public Function Save() As Object Implements _IComplicatedMasterFile.Save
        ' cntR is the row index for the benefit-grid loop in both the update branch and the insert
        ' branch.
        Dim cntR As Integer
        ' Cleared first so that every early return below reports failure.
        _booRecordUpdated = False
        Try
            ' Moving focus raises Leave and Validating on whichever control held it, so an edit
            ' still pending there is applied before any value is read. A failed Focus call is
            ' ignored.
            txtPosition.Focus()
        Catch ex As Exception
        End Try
        ' Calls the job-code handler directly with Nothing for sender and arguments, so that
        ' handler must not use either. It runs before ValidSaveData so validation sees whatever
        ' state the handler leaves.
        cboJobCode_SelectionChangeCommitted(Nothing, Nothing)
        ' On invalid data nothing is written and _booRecordUpdated stays False.
        If Not ValidSaveData() Then
            Return Nothing
        End If
        ' Leading-dot members in this block refer to _PositionRecord and are used only by the
        ' update branch. The insert branch and the message block at the end name tempPositions and
        ' _PositionRecord explicitly.
        With _PositionRecord
            ' Update mode writes into the loaded _PositionRecord in place, so any field not
            ' assigned below keeps its stored value. This includes Notice, PayRate, Bonus,
            ' SchedDi, SupDiNo and the other fields that only the insert branch sets.
            If Mode = DATA_FORM_MODE.ByValUpdateMode Then
                ' Name and NameAbbr are copied exactly as typed. Nothing here trims them or checks
                ' their length, so ValidSaveData is the last place text is examined before the
                ' write.
                .Name = txtName.Text '15
                .NameAbbr = txtAbbr.Text '6
                ' When the selection cannot be read, JobCode, JobCat, Location and WorkCalendar
                ' keep their previous value. Most string fields below fall back to "" instead.
                Try
                    .JobCode = GetSelectedValueInt(cboJobCode) '2
                Catch ex As Exception
                End Try
                Try
                    .JobCat = GetSelectedValueInt(cboCategory) '1
                Catch ex As Exception
                End Try

                ' Integer.TryParse does not throw on bad text, so this Try only guards the read of
                ' PositionNumber from the user control.
                Try
                    ' Integer.TryParse stores 0 in SupPos when the position number is blank or not
                    ' a whole number.
                    Integer.TryParse(UcD_Dist_Position1.PositionNumber, .SupPos)
                Catch ex As Exception

                End Try
                ' Comment and AbtLoc are written only when the server data type is "QDBI";
                ' otherwise they keep their loaded values. The insert branch never sets them.
                If EntryPoint._MySocketProxy.ServerDataType = "QDBI" Then
                    ' Unlike the other text fields, Comment is written only inside this
                    ' server-type check.
                    .Comment = txtComment.Text
                    Try
                        ' A SelectedValue of Nothing converts to 0, and a value CInt cannot
                        ' convert is also stored as 0.
                        .AbtLoc = CInt(cboAbsenceLoc.SelectedValue)
                    Catch ex As Exception
                        .AbtLoc = 0
                    End Try
                End If

                ' All five dates take DateOnScreen directly, in this branch and in the insert
                ' branch. Whatever the picker reports for an empty date is what gets stored.
                .BoardDate = dtpBoardApprDate.DateOnScreen '8
                .StartDate = dtpPosStart.DateOnScreen '8
                .EndDate = dtpPosEnd.DateOnScreen '8
                .ApplOpenDate = dtpAppOpen.DateOnScreen '8
                .ApplCloseDate = dtpAppClose.DateOnScreen '8
                Try
                    .PositionStatus = GetSelectedValue(cboStatus) '1
                Catch ex As Exception
                    .PositionStatus = ""
                End Try
                Try
                    .RolloverStatus = GetSelectedValue(cboRollover) '1
                Catch ex As Exception
                    .RolloverStatus = ""
                End Try
                Try
                    .Location = GetSelectedValueInt(cboLocation) '3
                Catch ex As Exception
                End Try
                Try
                    .WorkCalendar = GetSelectedValueInt(cboWorkCalendar) '2
                Catch ex As Exception
                End Try
                Try
                    ' CDbl throws on blank or non-numeric text, so an empty box saves 0 here and
                    ' in the two fields that follow. Parsing follows the current culture's number
                    ' format.
                    .MonthsYear = CDbl(txtMonthYear.Text) '8
                Catch ex As Exception
                    .MonthsYear = 0
                End Try
                Try
                    .DaysYear = CDbl(txtDaysYear.Text) '8
                Catch ex As Exception
                    .DaysYear = 0
                End Try
                Try
                    .HoursDay = CDbl(txtHoursDay.Text) '8
                Catch ex As Exception
                    .HoursDay = 0
                End Try
                ' Pads on the left to at least two characters: "5" becomes "05", "" becomes "00",
                ' and longer text is kept as typed.
                .DaysWeek = txtDaysWeek.Text.PadLeft(2, "0"c) '8
                ' Shift is stored as typed. Unlike DaysWeek just above, it gets no padding.
                .Shift = txtWorkShift.Text '1
                ' CInt on text rounds a fraction to the nearest even integer, so "2.5" saves 2 and
                ' "3.5" saves 4. Blank or non-numeric text throws and saves 0.
                Try
                    .MaxOverlapDays = CInt(txtMaxOverlap.Text) '3
                Catch ex As Exception
                    .MaxOverlapDays = 0
                End Try
                Try
                    ' LoadGrid multiplies JobFte by each account's percent when it fills the FTE
                    ' column from this record. A blank box saved as 0 here therefore shows an FTE
                    ' of 0 on every row there.
                    .JobFte = CDbl(txtFTE.Text) '6
                Catch ex As Exception
                    .JobFte = 0
                End Try
                Try
                    ' FteMultiplier is saved whatever the check box says. The check box only
                    ' decides the "Y" or "N" written to Rfu2 next.
                    .FteMultiplier = CDbl(txtFTEMultiplier.Text) '6
                Catch ex As Exception
                    .FteMultiplier = 0
                End Try
                Try
                    ' Reading Checked leaves little to fail, but the Catch still defines "N" as
                    ' the fallback so that Rfu2 is never left unassigned by this block.
                    If chkMultiplierEnabled.Checked Then .Rfu2 = "Y" Else .Rfu2 = "N" '1
                Catch ex As Exception
                    .Rfu2 = "N"
                End Try
                Try
                    ' A blank schedule is stored as "00". If SalarySchedule is Nothing, Trim
                    ' throws and the Catch also stores "00".
                    .SchedNo = Placement1.SalarySchedule
                    If .SchedNo.Trim() = "" Then .SchedNo = "00"
                Catch ex As Exception
                    .SchedNo = "00"
                End Try
                Try
                    ' Range falls back to "" while Step falls back to "00"; the two defaults
                    ' differ.
                    .SchedRange = Placement1.Range
                Catch ex As Exception
                    .SchedRange = ""
                End Try
                Try
                    ' Step is stored exactly as Placement1 returns it. Only the Catch supplies
                    ' "00"; a blank Step is not padded the way a blank schedule is.
                    .SchedStep = Placement1.Step
                Catch ex As Exception
                    .SchedStep = "00"
                End Try

                Try
                    .CalcFlag = GetSelectedValue(cboCalculateFlag) '1
                Catch ex As Exception
                    .CalcFlag = ""
                End Try
                Try
                    ' BudgetPay is parsed the same way as the FTE fields. Under a culture that
                    ' uses a comma for grouping, "1,234.50" saves 1234.5, and blank text saves 0.
                    .BudgetPay = CDbl(txtProjectionAmt.Text) '9
                Catch ex As Exception
                    .BudgetPay = 0
                End Try
                Try
                    .UsePosForBens = GetSelectedValue(cboPosBenefits) '1
                Catch ex As Exception
                    .UsePosForBens = ""
                End Try
                Try
                    .DontProjOpen = GetSelectedValue(cboProjOpen) '1
                Catch ex As Exception
                    .DontProjOpen = ""
                End Try
                Try
                    .DisallowJobSharing = GetSelectedValue(cboJobSharing) '1
                Catch ex As Exception
                    .DisallowJobSharing = ""
                End Try
                Try
                    .ContractType = GetSelectedValue(cboContractType) '1
                Catch ex As Exception
                    .ContractType = ""
                End Try
                Try
                    .ExperienceType = GetSelectedValue(cboExperience) '1
                Catch ex As Exception
                    .ExperienceType = ""
                End Try
                Try
                    .SeniorityClass = GetSelectedValue(cboSeniority) '1
                Catch ex As Exception
                    .SeniorityClass = ""
                End Try

                ' Column 0 holds the benefit id and column 2 its check box. An id below 32 maps to
                ' slot id - 1 of BenMaskX1, so id 5 checked sets slot 4 to "1" and unchecked sets
                ' it to "0". Rows with id 32 or more leave the mask alone, and slots with no grid
                ' row keep their earlier value. CInt and CBool here have no Try, so both cells
                ' must hold convertible values.
                For cntR = 0 To grdBenefits.RowCount - 1
                    ' Benefit ids must be at least 1 here, because slot id - 1 of BenMaskX1 is
                    ' written. The 32 limit keeps the write inside the mask, for example id 31
                    ' writes slot 30.
                    Dim intBenefitId As Integer = CInt(grdBenefits.GetCellValue(0, cntR)) 'hardcoded benefit id column
                    ' CBool turns the check-box cell into a Boolean. Text "True" or "False"
                    ' converts directly, and a numeric value counts as True when it is non-zero.
                    Dim intToggle As Boolean = CBool(grdBenefits.GetCellValue(2, cntR)) 'hardcoded column of toggle checkbox
                    If intBenefitId < 32 Then
                        If intToggle Then
                            .BenMaskX1(intBenefitId - 1) = "1"
                        Else
                            .BenMaskX1(intBenefitId - 1) = "0"
                        End If
                    End If
                Next

                Try
                    ' EndEdit commits a cell still in edit mode, so the last change typed in the
                    ' approval grid is not missed when the rows are read.
                    grdApproval.EndEdit()
                    ' The helper receives the approval data set right after EndEdit, so the last
                    ' committed edit is already in the rows it works on.
                    DataSetForceChangedRowsToUpdate(_Approval_DataSet)
                    ' Rfu is reset to three spaces. The Mid statement then replaces one character
                    ' per approval row in table order without changing the length, so gApprove
                    ' values "Y" then "N" give "YN ". A missing "Table1" or any other failure is
                    ' swallowed, keeping whatever characters were already placed.
                    .Rfu = "   "
                    If Not _Approval_DataSet Is Nothing _
                                AndAlso Not _Approval_DataSet.Tables Is Nothing AndAlso _Approval_DataSet.Tables.Count > 0 Then
                        Dim intApprovalIndex As Integer = 0
                        ' Rows are taken in table order and each advances the write position by
                        ' one. A fourth row makes Mid start past the end of the three-character
                        ' Rfu, which throws, and the Catch keeps the first three characters
                        ' already placed.
                        For Each row As DataRow In _Approval_DataSet.Tables("Table1").Rows
                            intApprovalIndex += 1
                            ' The Mid statement replaces at most one character. A gApprove value
                            ' longer than one character contributes only its first character, and
                            ' an empty value (DBNull.ToString gives "") leaves the space in that
                            ' position.
                            Mid(.Rfu, intApprovalIndex, 1) = row.Item("gApprove").ToString
                        Next
                    End If
                Catch ex As Exception
                End Try

                ' Dist is derived from the text key RefDi, e.g. "07" becomes 7.
                .Dist = CInt(.RefDi) '3
                Try
                    ' Each credential's flag (ReqCr) and code (ReqCredential) are stored
                    ' independently. The same holds for the education flags and degrees and for
                    ' the skill flags and skills. Unlike subjects, tests and experience, a flag is
                    ' kept even when no code is selected.
                    .ReqCr(0) = GetSelectedValue(cboCredReq1) '1
                Catch ex As Exception
                    .ReqCr(0) = ""
                End Try
                Try
                    .ReqCr(1) = GetSelectedValue(cboCredReq2) '1
                Catch ex As Exception
                    .ReqCr(1) = ""
                End Try
                Try
                    .ReqCr(2) = GetSelectedValue(cboCredReq3) '1
                Catch ex As Exception
                    .ReqCr(2) = ""
                End Try
                Try
                    .ReqCredential(0) = GetSelectedValue(cboCredentials1) '2
                Catch ex As Exception
                    .ReqCredential(0) = ""
                End Try
                Try
                    .ReqCredential(1) = GetSelectedValue(cboCredentials2) '2
                Catch ex As Exception
                    .ReqCredential(1) = ""
                End Try
                Try
                    .ReqCredential(2) = GetSelectedValue(cboCredentials3) '2
                Catch ex As Exception
                    .ReqCredential(2) = ""
                End Try
                Try
                    .ReqDt(0) = GetSelectedValue(cboEdRequired1) '1
                Catch ex As Exception
                    .ReqDt(0) = ""
                End Try
                Try
                    .ReqDt(1) = GetSelectedValue(cboEdRequired2) '1
                Catch ex As Exception
                    .ReqDt(1) = ""
                End Try
                Try
                    .ReqDt(2) = GetSelectedValue(cboEdRequired3) '1
                Catch ex As Exception
                    .ReqDt(2) = ""
                End Try
                Try
                    .ReqDegree(0) = GetSelectedValue(cboEdDegree1) '2
                Catch ex As Exception
                    .ReqDegree(0) = ""
                End Try
                Try
                    .ReqDegree(1) = GetSelectedValue(cboEdDegree2) '2
                Catch ex As Exception
                    .ReqDegree(1) = ""
                End Try
                Try
                    .ReqDegree(2) = GetSelectedValue(cboEdDegree3) '2
                Catch ex As Exception
                    .ReqDegree(2) = ""
                End Try
                Try
                    ' Program entries are integers and fall back to 0, while the credential and
                    ' degree codes above fall back to "".
                    .ReqProgGrad(0) = GetSelectedValueInt(cboEdProgram1) '4
                Catch ex As Exception
                    .ReqProgGrad(0) = 0
                End Try
                Try
                    .ReqProgGrad(1) = GetSelectedValueInt(cboEdProgram2) '4
                Catch ex As Exception
                    .ReqProgGrad(1) = 0
                End Try
                Try
                    .ReqProgGrad(2) = GetSelectedValueInt(cboEdProgram3) '4
                Catch ex As Exception
                    .ReqProgGrad(2) = 0
                End Try

                'Subject Required 
                Dim intSubject As Integer = 0
                ' strSubjReq carries the required flag of the subject pair being processed. It is
                ' meaningful only when the subject id read next is non-zero.
                Dim strSubjReq As String = ""
                Try
                    ' GetSelectedValueInt gives the subject id. A throw leaves intSubject at its
                    ' reset value of 0, which the test below treats as no subject.
                    intSubject = GetSelectedValueInt(cboSubject1)
                Catch ex As Exception
                End Try
                strSubjReq = ""
                Try
                    strSubjReq = GetSelectedValue(cboSubRequired1)
                Catch ex As Exception
                End Try
                ' A subject id of 0, including one left at 0 because the combo could not be read,
                ' clears both the subject and its required flag. No flag is ever stored without a
                ' subject.
                If intSubject <> 0 Then
                    .ReqSu(0) = strSubjReq
                    .ReqSubject(0) = intSubject
                Else
                    .ReqSu(0) = ""
                    .ReqSubject(0) = 0
                End If

                ' Both locals are reset before each of the six subject pairs, so a value read for
                ' the previous pair never carries into a pair whose combo cannot be read.
                intSubject = 0
                strSubjReq = ""
                Try
                    intSubject = GetSelectedValueInt(cboSubject2)
                Catch ex As Exception
                End Try
                strSubjReq = ""
                Try
                    strSubjReq = GetSelectedValue(cboSubRequired2)
                Catch ex As Exception
                End Try
                If intSubject <> 0 Then
                    .ReqSu(1) = strSubjReq
                    .ReqSubject(1) = intSubject
                Else
                    .ReqSu(1) = ""
                    .ReqSubject(1) = 0
                End If

                intSubject = 0
                strSubjReq = ""
                Try
                    intSubject = GetSelectedValueInt(cboSubject3)
                Catch ex As Exception
                End Try
                strSubjReq = ""
                Try
                    strSubjReq = GetSelectedValue(cboSubRequired3)
                Catch ex As Exception
                End Try
                If intSubject <> 0 Then
                    .ReqSu(2) = strSubjReq
                    .ReqSubject(2) = intSubject
                Else
                    .ReqSu(2) = ""
                    .ReqSubject(2) = 0
                End If

                intSubject = 0
                strSubjReq = ""
                Try
                    intSubject = GetSelectedValueInt(cboSubject4)
                Catch ex As Exception
                End Try
                strSubjReq = ""
                Try
                    strSubjReq = GetSelectedValue(cboSubRequired4)
                Catch ex As Exception
                End Try
                If intSubject <> 0 Then
                    .ReqSu(3) = strSubjReq
                    .ReqSubject(3) = intSubject
                Else
                    .ReqSu(3) = ""
                    .ReqSubject(3) = 0
                End If

                intSubject = 0
                strSubjReq = ""
                Try
                    intSubject = GetSelectedValueInt(cboSubject5)
                Catch ex As Exception
                End Try
                strSubjReq = ""
                Try
                    strSubjReq = GetSelectedValue(cboSubRequired5)
                Catch ex As Exception
                End Try
                If intSubject <> 0 Then
                    .ReqSu(4) = strSubjReq
                    .ReqSubject(4) = intSubject
                Else
                    .ReqSu(4) = ""
                    .ReqSubject(4) = 0
                End If

                intSubject = 0
                strSubjReq = ""
                Try
                    intSubject = GetSelectedValueInt(cboSubject6)
                Catch ex As Exception
                End Try
                strSubjReq = ""
                Try
                    strSubjReq = GetSelectedValue(cboSubRequired6)
                Catch ex As Exception
                End Try
                If intSubject <> 0 Then
                    .ReqSu(5) = strSubjReq
                    .ReqSubject(5) = intSubject
                Else
                    .ReqSu(5) = ""
                    .ReqSubject(5) = 0
                End If

                ' Skill flags and skill codes are read one combo at a time, and each falls back to
                ' "" on its own. A flag is therefore saved even when its skill is blank.
                Try
                    .ReqSk(0) = GetSelectedValue(cboSkRequired1) '1
                Catch ex As Exception
                    .ReqSk(0) = ""
                End Try
                Try
                    .ReqSk(1) = GetSelectedValue(cboSkRequired2) '1
                Catch ex As Exception
                    .ReqSk(1) = ""
                End Try
                Try
                    .ReqSk(2) = GetSelectedValue(cboSkRequired3) '1
                Catch ex As Exception
                    .ReqSk(2) = ""
                End Try
                Try
                    .ReqSkill(0) = GetSelectedValue(cboSkills1) '2
                Catch ex As Exception
                    .ReqSkill(0) = ""
                End Try
                Try
                    .ReqSkill(1) = GetSelectedValue(cboSkills2) '2
                Catch ex As Exception
                    .ReqSkill(1) = ""
                End Try
                Try
                    .ReqSkill(2) = GetSelectedValue(cboSkills3) '2
                Catch ex As Exception
                    .ReqSkill(2) = ""
                End Try
                Dim strTest As String = ""
                Try
                    ' If reading the test combo throws, strTest stays "". The slot is then cleared
                    ' below, just as if no test had been chosen.
                    strTest = GetSelectedValue(cboTest1) '1
                Catch ex As Exception
                End Try
                Dim strTestReq As String = ""
                Try
                    ' The required flag is read before the test check but is used only when a test
                    ' is present.
                    strTestReq = GetSelectedValue(cboTestRequired1) '1
                Catch ex As Exception
                End Try
                Dim intTestMin As Integer = 0
                ' Integer.TryParse accepts surrounding spaces and a sign, so " 42 " saves 42. It
                ' rejects group separators, so "1,000" saves 0.
                Try
                    ' TryParse leaves intTestMin at 0 for blank or non-integer text, so "85.5"
                    ' saves as 0.
                    Integer.TryParse(txtTest1.Text, intTestMin) '1
                Catch ex As Exception
                End Try
                ' With no test chosen, the required flag and minimum score are cleared too,
                ' whatever their controls hold.
                If strTest.Trim = "" Then
                    .ReqTs(0) = ""
                    .ReqTest(0) = ""
                    .ReqTestScore(0) = 0
                Else
                    .ReqTs(0) = strTestReq
                    .ReqTest(0) = strTest
                    .ReqTestScore(0) = intTestMin
                End If

                ' strTest, strTestReq and intTestMin are reset before each of the six test slots,
                ' so nothing read for an earlier slot is saved in a later one.
                strTest = ""
                Try
                    strTest = GetSelectedValue(cboTest2) '1
                Catch ex As Exception
                End Try
                strTestReq = ""
                Try
                    strTestReq = GetSelectedValue(cboTestRequired2) '1
                Catch ex As Exception
                End Try
                intTestMin = 0
                Try
                    Integer.TryParse(txtTest2.Text, intTestMin) '1
                Catch ex As Exception
                End Try
                If strTest.Trim() = "" Then
                    .ReqTs(1) = ""
                    .ReqTest(1) = ""
                    .ReqTestScore(1) = 0
                Else
                    .ReqTs(1) = strTestReq
                    .ReqTest(1) = strTest
                    .ReqTestScore(1) = intTestMin
                End If

                strTest = ""
                Try
                    strTest = GetSelectedValue(cboTest3) '1
                Catch ex As Exception
                End Try
                strTestReq = ""
                Try
                    strTestReq = GetSelectedValue(cboTestRequired3) '1
                Catch ex As Exception
                End Try
                intTestMin = 0
                Try
                    Integer.TryParse(txtTest3.Text, intTestMin) '1
                Catch ex As Exception
                End Try
                If strTest.Trim() = "" Then
                    .ReqTs(2) = ""
                    .ReqTest(2) = ""
                    .ReqTestScore(2) = 0
                Else
                    .ReqTs(2) = strTestReq
                    .ReqTest(2) = strTest
                    .ReqTestScore(2) = intTestMin
                End If

                strTest = ""
                Try
                    strTest = GetSelectedValue(cboTest4) '1
                Catch ex As Exception
                End Try
                strTestReq = ""
                Try
                    strTestReq = GetSelectedValue(cboTestRequired4) '1
                Catch ex As Exception
                End Try
                intTestMin = 0
                Try
                    Integer.TryParse(txtTest4.Text, intTestMin) '1
                Catch ex As Exception
                End Try
                If strTest.Trim() = "" Then
                    .ReqTs(3) = ""
                    .ReqTest(3) = ""
                    .ReqTestScore(3) = 0
                Else
                    .ReqTs(3) = strTestReq
                    .ReqTest(3) = strTest
                    .ReqTestScore(3) = intTestMin
                End If

                strTest = ""
                Try
                    strTest = GetSelectedValue(cboTest5) '1
                Catch ex As Exception
                End Try
                strTestReq = ""
                Try
                    strTestReq = GetSelectedValue(cboTestRequired5) '1
                Catch ex As Exception
                End Try
                intTestMin = 0
                Try
                    Integer.TryParse(txtTest5.Text, intTestMin) '1
                Catch ex As Exception
                End Try
                If strTest.Trim() = "" Then
                    .ReqTs(4) = ""
                    .ReqTest(4) = ""
                    .ReqTestScore(4) = 0
                Else
                    .ReqTs(4) = strTestReq
                    .ReqTest(4) = strTest
                    .ReqTestScore(4) = intTestMin
                End If

                strTest = ""
                Try
                    strTest = GetSelectedValue(cboTest6) '1
                Catch ex As Exception
                End Try
                strTestReq = ""
                Try
                    strTestReq = GetSelectedValue(cboTestRequired6) '1
                Catch ex As Exception
                End Try
                intTestMin = 0
                Try
                    Integer.TryParse(txtTest6.Text, intTestMin) '1
                Catch ex As Exception
                End Try
                If strTest.Trim() = "" Then
                    .ReqTs(5) = ""
                    .ReqTest(5) = ""
                    .ReqTestScore(5) = 0
                Else
                    .ReqTs(5) = strTestReq
                    .ReqTest(5) = strTest
                    .ReqTestScore(5) = intTestMin
                End If

                ' The experience required flags are stored on their own. A flag survives even when
                ' the matching experience type below is blank, whereas tests clear their flag in
                ' that case.
                Try
                    .ReqEx(0) = GetSelectedValue(cboExpRequired1) '1
                Catch ex As Exception
                    .ReqEx(0) = ""
                End Try
                Try
                    .ReqEx(1) = GetSelectedValue(cboExpRequired2) '1
                Catch ex As Exception
                    .ReqEx(1) = ""
                End Try
                Try
                    .ReqEx(2) = GetSelectedValue(cboExpRequired3) '1
                Catch ex As Exception
                    .ReqEx(2) = ""
                End Try

                Dim strExp As String = ""
                Dim intExpYears As Integer = 0
                ' A throw leaves strExp at "", which the check below handles as no experience type
                ' and saves years as 0.
                Try
                    strExp = GetSelectedValue(cboExperience1) '1
                Catch ex As Exception
                End Try
                Try
                    ' Years go through the same Integer.TryParse rules as test scores, so "3.5" or
                    ' "3 yrs" saves 0.
                    Integer.TryParse(txtYears1.Text, intExpYears) '1
                Catch ex As Exception
                End Try
                ' With no experience type chosen, its years are cleared as well. Blank or
                ' non-integer years save as 0.
                If strExp.Trim = "" Then
                    .ReqExperience(0) = ""
                    .ReqExpYears(0) = 0
                Else
                    .ReqExperience(0) = strExp
                    .ReqExpYears(0) = intExpYears
                End If

                ' Both values are reset before the second and third experience slots, so a failed
                ' read cannot reuse the previous slot's values.
                strExp = ""
                intExpYears = 0
                Try
                    strExp = GetSelectedValue(cboExperience2) '1
                Catch ex As Exception
                End Try
                Try
                    Integer.TryParse(txtYears2.Text, intExpYears) '1
                Catch ex As Exception
                End Try
                If strExp.Trim = "" Then
                    .ReqExperience(1) = ""
                    .ReqExpYears(1) = 0
                Else
                    .ReqExperience(1) = strExp
                    .ReqExpYears(1) = intExpYears
                End If

                strExp = ""
                intExpYears = 0
                Try
                    strExp = GetSelectedValue(cboExperience3) '1
                Catch ex As Exception
                End Try
                Try
                    Integer.TryParse(txtYears3.Text, intExpYears) '1
                Catch ex As Exception
                End Try
                If strExp.Trim = "" Then
                    .ReqExperience(2) = ""
                    .ReqExpYears(2) = 0
                Else
                    .ReqExperience(2) = strExp
                    .ReqExpYears(2) = intExpYears
                End If


                ' internalAcctControl serves only as a converter: each account cell is written
                ' into it, and its ClipText is what gets stored.
                SetUpAccountLookup(internalAcctControl, False)
                ' The local array starts as Nothing. When no grid row yields an account, Nothing
                ' is what gets published to the field below.
                Dim _AccountRecord() As D_POSITION_ACCT = Nothing
                Dim i As Integer = 0
                ' accountCount starts at -1, so the first kept row grows the array to a single
                ' element at index 0. After the loop it holds the last index, for example 2 when
                ' three rows were kept.
                Dim accountCount As Integer = -1
                ' Only grid rows 0 to 23 are scanned, so at most 24 accounts are saved. For a row
                ' that does not exist, Rows(i) throws and griddedValue stays "" rather than
                ' Nothing. It then still goes through internalAcctControl and is dropped only if
                ' ClipText comes back empty.
                For i = 0 To 23
                    Dim griddedValue As String = ""
                    Try
                        griddedValue = grdMain.Rows(i).Cells(CAccount).Value
                    Catch ex As Exception
                    End Try
                    ' griddedValue is Nothing only when the cell's Value is Nothing. Such a row is
                    ' skipped without touching internalAcctControl.
                    If Not IsNothing(griddedValue) Then
                        internalAcctControl.Text = griddedValue
                        ' Rows with empty ClipText take no array slot, so account indexes are
                        ' packed and do not match grid row numbers.
                        If internalAcctControl.ClipText <> "" Then
                            accountCount += 1
                            ' Grows the array by one per kept row; with no kept rows it stays
                            ' Nothing.
                            ReDim Preserve _AccountRecord(accountCount)
                            ' Each account takes RefDi, RefYear and Code from _PositionRecord as
                            ' its key. This loop must therefore run after _PositionRecord holds
                            ' the record being saved.
                            _AccountRecord(accountCount).Dist = _PositionRecord.RefDi
                            ' The account's Dist is copied from the text key RefDi, not from the
                            ' position's numeric Dist. Together with Year and Code, it ties each
                            ' account row to the position record being saved.
                            _AccountRecord(accountCount).Year = _PositionRecord.RefYear
                            _AccountRecord(accountCount).Code = _PositionRecord.Code
                            ' Acctclass is the control's ClipText, which can differ from the text
                            ' typed in the grid cell.
                            _AccountRecord(accountCount).Acctclass = internalAcctControl.ClipText
                            Dim strDate As String = ""
                            Try
                                ' The end date is read first and the start date second. Each goes
                                ' through FormatTELTANORDate and then IsDate, so a date of any
                                ' shape the helper returns that IsDate accepts is stored via
                                ' CDate.
                                strDate = FormatTELTANORDate(grdMain.GetCellValue(CEnd, i))
                            Catch ex As Exception
                            End Try
                            ' Column 6 is the end date and column 5 the start date. Text that
                            ' FormatTELTANORDate cannot turn into a date saves ZERO_DATE.
                            If Not IsDate(strDate) Then
                                _AccountRecord(accountCount).DateEnd = TELTANORDateTimePicker2.ZERO_DATE '8
                            Else
                                _AccountRecord(accountCount).DateEnd = CDate(strDate) '8
                            End If
                            ' strDate is reset so that, if reading the start cell throws, the end
                            ' date's string is not reused as the start date.
                            strDate = ""
                            Try
                                strDate = FormatTELTANORDate(grdMain.GetCellValue(CStart, i))
                            Catch ex As Exception
                            End Try
                            If Not IsDate(strDate) Then
                                _AccountRecord(accountCount).DateStart = TELTANORDateTimePicker2.ZERO_DATE '8
                            Else
                                _AccountRecord(accountCount).DateStart = CDate(strDate) '8
                            End If
                            Dim strPercent As String = ""
                            Try
                                ' The percent cell is trimmed before the blank test, so a cell of
                                ' spaces counts as blank and saves 0. A value LoadGrid displayed
                                ' as "50.00" reads back as 50.
                                strPercent = Trim(grdMain.GetCellValue(CPercent, i))
                            Catch ex As Exception

                            End Try
                            ' Column 1 is the percent, and blank saves 0. A non-blank value must
                            ' be numeric, since this CDbl has no Try.
                            If strPercent = "" Then
                                _AccountRecord(accountCount).Percent = 0 '6
                            Else
                                _AccountRecord(accountCount).Percent = CDbl(strPercent) '6
                            End If
                            'POSITION WORK LOCATION FLAG
                            Dim WorkLocation As String = Nothing
                            Try
                                ' WorkLocation starts as Nothing rather than "". A read that
                                ' throws therefore ends in the Nothing branch too and saves a
                                ' single space.
                                WorkLocation = grdMain.GetCellValue(CXColumn, i)
                            Catch ex As Exception
                            End Try
                            ' Column 7 holds the work-location flag; a Nothing cell saves a single
                            ' space.
                            If IsNothing(WorkLocation) Then
                                _AccountRecord(accountCount).WkLocFlag = " "
                            Else
                                ' A non-Nothing flag is stored unchanged, so an empty string stays
                                ' empty rather than becoming the single space.
                                _AccountRecord(accountCount).WkLocFlag = WorkLocation
                            End If
                        End If
                    End If
                Next i
                ' The local array shadows the field of the same name, and Me. is what publishes it
                ' for UpdateAccountRecord, which takes no arguments.
                Me._AccountRecord = _AccountRecord
                ' The position is written first, and the accounts only if that succeeded. If the
                ' account update then fails, Save returns with the position already written and
                ' Dirty unchanged.
                UpdatePositionRecord()

                ' The outcome of the position write is taken from _booPositionRecordUpdated after
                ' the call, not from a return value. On failure the accounts are not touched.
                If Not _booPositionRecordUpdated Then
                    _booRecordUpdated = False
                    Return Nothing
                Else
                    ' Unlike the insert branch, this runs even when no account row was kept and
                    ' _AccountRecord is Nothing.
                    UpdateAccountRecord()
                    ' Account success is read from _booAccountRecordUpdated in the same way. Only
                    ' when both flags are True does the save count as done.
                    If Not _booAccountRecordUpdated Then
                        _booRecordUpdated = False
                        Return Nothing
                    Else
                        _booRecordUpdated = True
                        ' Dirty is reset only on full success. Either failure path returns with
                        ' the form still marked as changed.
                        Me.Dirty = False
                    End If
                End If
            End If

            ' Insert mode builds a fresh record rather than reusing _PositionRecord; every field
            ' not assigned below keeps what the "Initialize" constructor gives it. This branch
            ' repeats the control-to-field mapping of the update branch, so a field added to one
            ' must be added to the other.
            If Mode = DATA_FORM_MODE.ByValInsertMode Then
                Dim tempPositions As New D_DIST_POSITION("Initialize")
                ' The new record's key is the user's district, the current two-digit year and the
                ' position code. The account rows built later copy these three values from it.
                tempPositions.RefDi = UserDiNo
                tempPositions.RefYear = _CurrentYear2Digits
                ' With the odometer on, "*AUTO*" saves Code 0, and any other non-numeric text also
                ' saves 0.
                If _UseOdometer AndAlso txtPosition.Text = "*AUTO*" Then
                    tempPositions.Code = 0
                ElseIf IsNumeric(txtPosition.Text) Then
                    ' Numeric text is assigned to Code through an implicit conversion. The same
                    ' Code later fills each account row and the message shown after the save.
                    tempPositions.Code = txtPosition.Text
                Else
                    tempPositions.Code = 0
                End If
                tempPositions.RefDiFm = "00"
                tempPositions.RefYearFm = "00"
                tempPositions.CodeFm = 0
                ' UserDiNo must be numeric text here, because this CInt has no Try. "07" gives 7,
                ' and non-numeric text ends Save with an exception before anything is added.
                tempPositions.Dist = CInt(UserDiNo) '3
                ' The year key follows the same rule, so "05" gives Year 5. RefYear keeps the
                ' two-digit text.
                tempPositions.Year = CInt(_CurrentYear2Digits) '2
                ' SchedDi and SchedYr are set only for a new position. An update keeps whatever
                ' schedule district and year the record was loaded with.
                tempPositions.SchedDi = UserDiNo '2
                tempPositions.SchedYr = _CurrentYear2Digits '2
                Try
                    tempPositions.SchedNo = Placement1.SalarySchedule
                    If tempPositions.SchedNo.Trim() = "" Then tempPositions.SchedNo = "00"
                Catch ex As Exception
                    tempPositions.SchedNo = "00"
                End Try
                tempPositions.StartDate = dtpPosStart.DateOnScreen '8
                tempPositions.EndDate = dtpPosEnd.DateOnScreen '8
                tempPositions.BoardDate = dtpBoardApprDate.DateOnScreen '8
                tempPositions.Name = txtName.Text '15
                tempPositions.NameAbbr = txtAbbr.Text '6
                Try
                    ' If the location cannot be read, Location keeps what the "Initialize"
                    ' constructor gave it. JobCat, JobCode and WorkCalendar below follow the same
                    ' rule.
                    tempPositions.Location = GetSelectedValueInt(cboLocation) '3
                Catch ex As Exception
                End Try

                ' These pay and bonus fields start at zero or blank only for a new position; the
                ' update branch never touches them.
                tempPositions.Notice = "" '3
                tempPositions.PayRate = 0 '10
                Try
                    tempPositions.BudgetPay = CDbl(txtProjectionAmt.Text) '9
                Catch ex As Exception
                    tempPositions.BudgetPay = 0
                End Try
                tempPositions.BudgetBenefits = 0 '12
                tempPositions.DaysWeek = txtDaysWeek.Text.PadLeft(2, "0"c) '8
                tempPositions.Shift = txtWorkShift.Text '1
                Try
                    tempPositions.MaxOverlapDays = CInt(txtMaxOverlap.Text) '3
                Catch ex As Exception
                    tempPositions.MaxOverlapDays = 0
                End Try
                ' PayType is blanked only on insert. The update branch never assigns it.
                tempPositions.PayType = "" '1
                Try
                    tempPositions.JobFte = CDbl(txtFTE.Text) '6
                Catch ex As Exception
                    tempPositions.JobFte = 0
                End Try
                Try
                    tempPositions.FteMultiplier = CDbl(txtFTEMultiplier.Text) '6
                Catch ex As Exception
                    tempPositions.FteMultiplier = 0
                End Try
                Try
                    If chkMultiplierEnabled.Checked Then tempPositions.Rfu2 = "Y" Else tempPositions.Rfu2 = "N" '1
                Catch ex As Exception
                    tempPositions.Rfu2 = "N"
                End Try
                Try
                    tempPositions.JobCat = GetSelectedValueInt(cboCategory) '1
                Catch ex As Exception
                End Try
                Try
                    tempPositions.JobCode = GetSelectedValueInt(cboJobCode) '2
                Catch ex As Exception
                End Try
                Try
                    tempPositions.SchedRange = Placement1.Range
                Catch ex As Exception
                    tempPositions.SchedRange = ""
                End Try
                Try
                    tempPositions.SchedStep = Placement1.Step
                Catch ex As Exception
                    tempPositions.SchedStep = "00"
                End Try
                Try
                    tempPositions.CalcFlag = GetSelectedValue(cboCalculateFlag) '1
                Catch ex As Exception
                    tempPositions.CalcFlag = ""
                End Try
                Try
                    tempPositions.ExperienceType = GetSelectedValue(cboExperience) '1
                Catch ex As Exception
                    tempPositions.ExperienceType = ""
                End Try
                tempPositions.ApplOpenDate = dtpAppOpen.DateOnScreen '8
                tempPositions.ApplCloseDate = dtpAppClose.DateOnScreen '8
                Try
                    ' A Nothing SelectedValue is checked first so that no seniority selection
                    ' saves "".
                    If cboSeniority.SelectedValue Is Nothing Then
                        tempPositions.SeniorityClass = "" '1
                    Else
                        tempPositions.SeniorityClass = GetSelectedValue(cboSeniority) '1
                    End If
                Catch ex As Exception
                    tempPositions.SeniorityClass = "" '1
                End Try
                tempPositions.Bonus = 0 '12
                tempPositions.BonusPct = 0 '6
                tempPositions.PerDiem = 0 '8
                tempPositions.SplitFlag = "" '1

                ' TryParse cannot throw, so the Catch runs only if reading PositionNumber or
                ' UserDiNo fails. It then sets both supervisor fields to zero values.
                Try
                    ' Only the insert branch sets SupDiNo, always to UserDiNo. As in update, a
                    ' blank or non-integer position number gives SupPos 0.
                    Integer.TryParse(UcD_Dist_Position1.PositionNumber, tempPositions.SupPos)
                    tempPositions.SupDiNo = UserDiNo
                Catch ex As Exception
                    tempPositions.SupPos = 0
                    tempPositions.SupDiNo = "00"
                End Try
                ' Rfu3 starts empty for every new position. The update branch leaves it as loaded.
                tempPositions.Rfu3 = "" '7
                Try
                    tempPositions.ContractType = GetSelectedValue(cboContractType) '1
                Catch ex As Exception
                    tempPositions.ContractType = ""
                End Try
                Try
                    tempPositions.WorkCalendar = GetSelectedValueInt(cboWorkCalendar) '2
                Catch ex As Exception
                End Try
                Try
                    tempPositions.PositionStatus = GetSelectedValue(cboStatus) '1
                Catch ex As Exception
                    tempPositions.PositionStatus = ""
                End Try
                Try
                    tempPositions.RolloverStatus = GetSelectedValue(cboRollover) '1
                Catch ex As Exception
                    tempPositions.RolloverStatus = ""
                End Try
                Try
                    tempPositions.MonthsYear = CDbl(txtMonthYear.Text) '8
                Catch ex As Exception
                    tempPositions.MonthsYear = 0
                End Try
                Try
                    tempPositions.DaysYear = CDbl(txtDaysYear.Text) '8
                Catch ex As Exception
                    tempPositions.DaysYear = 0
                End Try
                Try
                    ' HoursDay, like MonthsYear and DaysYear, saves 0 for blank or non-numeric
                    ' text.
                    tempPositions.HoursDay = CDbl(txtHoursDay.Text) '5
                Catch ex As Exception
                    tempPositions.HoursDay = 0
                End Try
                Try
                    tempPositions.DisallowJobSharing = GetSelectedValue(cboJobSharing) '1
                Catch ex As Exception
                    tempPositions.DisallowJobSharing = ""
                End Try
                Try
                    tempPositions.UsePosForBens = GetSelectedValue(cboPosBenefits) '1
                Catch ex As Exception
                    tempPositions.UsePosForBens = ""
                End Try
                Try
                    tempPositions.DontProjOpen = GetSelectedValue(cboProjOpen) '1
                Catch ex As Exception
                    tempPositions.DontProjOpen = ""
                End Try
                ' Same benefit mapping as the update branch, applied on top of the freshly
                ' initialized mask.
                For cntR = 0 To grdBenefits.RowCount - 1
                    ' The benefit mask starts from the constructor's value. Slots without a grid
                    ' row keep that initial content rather than a loaded one.
                    Dim intBenefitId As Integer = CInt(grdBenefits.GetCellValue(0, cntR)) 'hardcoded benefit id column
                    Dim intToggle As Boolean = CBool(grdBenefits.GetCellValue(2, cntR)) 'hardcoded column of toggle checkbox
                    If intBenefitId < 32 Then
                        If intToggle Then
                            tempPositions.BenMaskX1(intBenefitId - 1) = "1"
                        Else
                            tempPositions.BenMaskX1(intBenefitId - 1) = "0"
                        End If
                    End If
                Next

                Try
                    ' Same three-character approval encoding as the update branch.
                    grdApproval.EndEdit()
                    DataSetForceChangedRowsToUpdate(_Approval_DataSet)
                    ' Rfu is reset to three spaces, so a new position with fewer than three
                    ' approval rows keeps spaces in the unused positions.
                    tempPositions.Rfu = "   "
                    If Not _Approval_DataSet Is Nothing _
                            AndAlso Not _Approval_DataSet.Tables Is Nothing AndAlso _Approval_DataSet.Tables.Count > 0 Then
                        Dim intApprovalIndex As Integer = 0
                        For Each row As DataRow In _Approval_DataSet.Tables("Table1").Rows
                            intApprovalIndex += 1
                            Mid(tempPositions.Rfu, intApprovalIndex, 1) = row.Item("gApprove").ToString
                        Next
                    End If
                Catch ex As Exception
                End Try

                ' Credential, education, subject, skill, test and experience fields follow the
                ' same rules as in the update branch. A flag and its code are kept separately for
                ' credentials, degrees and skills, and cleared together for subjects, tests and
                ' experience.
                Try
                    tempPositions.ReqCr(0) = GetSelectedValue(cboCredReq1) '1
                Catch ex As Exception
                    tempPositions.ReqCr(0) = ""
                End Try
                Try
                    tempPositions.ReqCr(1) = GetSelectedValue(cboCredReq2) '1
                Catch ex As Exception
                    tempPositions.ReqCr(1) = ""
                End Try
                Try
                    tempPositions.ReqCr(2) = GetSelectedValue(cboCredReq3) '1
                Catch ex As Exception
                    tempPositions.ReqCr(2) = ""
                End Try
                Try
                    tempPositions.ReqCredential(0) = GetSelectedValue(cboCredentials1) '2
                Catch ex As Exception
                    tempPositions.ReqCredential(0) = ""
                End Try
                Try
                    tempPositions.ReqCredential(1) = GetSelectedValue(cboCredentials2) '2
                Catch ex As Exception
                    tempPositions.ReqCredential(1) = ""
                End Try
                Try
                    tempPositions.ReqCredential(2) = GetSelectedValue(cboCredentials3) '2
                Catch ex As Exception
                    tempPositions.ReqCredential(2) = ""
                End Try
                Try
                    tempPositions.ReqDt(0) = GetSelectedValue(cboEdRequired1) '1
                Catch ex As Exception
                    tempPositions.ReqDt(0) = ""
                End Try
                Try
                    tempPositions.ReqDt(1) = GetSelectedValue(cboEdRequired2) '1
                Catch ex As Exception
                    tempPositions.ReqDt(1) = ""
                End Try
                Try
                    tempPositions.ReqDt(2) = GetSelectedValue(cboEdRequired3) '1
                Catch ex As Exception
                    tempPositions.ReqDt(2) = ""
                End Try
                Try
                    tempPositions.ReqDegree(0) = GetSelectedValue(cboEdDegree1) '2
                Catch ex As Exception
                    tempPositions.ReqDegree(0) = ""
                End Try
                Try
                    tempPositions.ReqDegree(1) = GetSelectedValue(cboEdDegree2) '2
                Catch ex As Exception
                    tempPositions.ReqDegree(1) = ""
                End Try
                Try
                    tempPositions.ReqDegree(2) = GetSelectedValue(cboEdDegree3) '2
                Catch ex As Exception
                    tempPositions.ReqDegree(2) = ""
                End Try
                Try
                    tempPositions.ReqProgGrad(0) = GetSelectedValueInt(cboEdProgram1) '4
                Catch ex As Exception
                    tempPositions.ReqProgGrad(0) = 0
                End Try
                Try
                    tempPositions.ReqProgGrad(1) = GetSelectedValueInt(cboEdProgram2) '4
                Catch ex As Exception
                    tempPositions.ReqProgGrad(1) = 0
                End Try
                Try
                    tempPositions.ReqProgGrad(2) = GetSelectedValueInt(cboEdProgram3) '4
                Catch ex As Exception
                    tempPositions.ReqProgGrad(2) = 0
                End Try

                'Subject Required 
                Dim intSubject As Integer = 0
                Dim strSubjReq As String = ""
                Try
                    ' As in the update branch, a subject id of 0 clears both the subject and its
                    ' flag.
                    intSubject = GetSelectedValueInt(cboSubject1)
                Catch ex As Exception
                End Try
                strSubjReq = ""
                Try
                    strSubjReq = GetSelectedValue(cboSubRequired1)
                Catch ex As Exception
                End Try
                If intSubject <> 0 Then
                    tempPositions.ReqSu(0) = strSubjReq
                    tempPositions.ReqSubject(0) = intSubject
                Else
                    tempPositions.ReqSu(0) = ""
                    tempPositions.ReqSubject(0) = 0
                End If

                intSubject = 0
                strSubjReq = ""
                Try
                    intSubject = GetSelectedValueInt(cboSubject2)
                Catch ex As Exception
                End Try
                strSubjReq = ""
                Try
                    strSubjReq = GetSelectedValue(cboSubRequired2)
                Catch ex As Exception
                End Try
                If intSubject <> 0 Then
                    tempPositions.ReqSu(1) = strSubjReq
                    tempPositions.ReqSubject(1) = intSubject
                Else
                    tempPositions.ReqSu(1) = ""
                    tempPositions.ReqSubject(1) = 0
                End If

                intSubject = 0
                strSubjReq = ""
                Try
                    intSubject = GetSelectedValueInt(cboSubject3)
                Catch ex As Exception
                End Try
                strSubjReq = ""
                Try
                    strSubjReq = GetSelectedValue(cboSubRequired3)
                Catch ex As Exception
                End Try
                If intSubject <> 0 Then
                    tempPositions.ReqSu(2) = strSubjReq
                    tempPositions.ReqSubject(2) = intSubject
                Else
                    tempPositions.ReqSu(2) = ""
                    tempPositions.ReqSubject(2) = 0
                End If

                intSubject = 0
                strSubjReq = ""
                Try
                    intSubject = GetSelectedValueInt(cboSubject4)
                Catch ex As Exception
                End Try
                strSubjReq = ""
                Try
                    strSubjReq = GetSelectedValue(cboSubRequired4)
                Catch ex As Exception
                End Try
                If intSubject <> 0 Then
                    tempPositions.ReqSu(3) = strSubjReq
                    tempPositions.ReqSubject(3) = intSubject
                Else
                    tempPositions.ReqSu(3) = ""
                    tempPositions.ReqSubject(3) = 0
                End If

                intSubject = 0
                strSubjReq = ""
                Try
                    intSubject = GetSelectedValueInt(cboSubject5)
                Catch ex As Exception
                End Try
                strSubjReq = ""
                Try
                    strSubjReq = GetSelectedValue(cboSubRequired5)
                Catch ex As Exception
                End Try
                If intSubject <> 0 Then
                    tempPositions.ReqSu(4) = strSubjReq
                    tempPositions.ReqSubject(4) = intSubject
                Else
                    tempPositions.ReqSu(4) = ""
                    tempPositions.ReqSubject(4) = 0
                End If

                intSubject = 0
                strSubjReq = ""
                Try
                    intSubject = GetSelectedValueInt(cboSubject6)
                Catch ex As Exception
                End Try
                strSubjReq = ""
                Try
                    strSubjReq = GetSelectedValue(cboSubRequired6)
                Catch ex As Exception
                End Try
                If intSubject <> 0 Then
                    tempPositions.ReqSu(5) = strSubjReq
                    tempPositions.ReqSubject(5) = intSubject
                Else
                    tempPositions.ReqSu(5) = ""
                    tempPositions.ReqSubject(5) = 0
                End If

                Try
                    tempPositions.ReqSk(0) = GetSelectedValue(cboSkRequired1) '1
                Catch ex As Exception
                    tempPositions.ReqSk(0) = ""
                End Try
                Try
                    tempPositions.ReqSk(1) = GetSelectedValue(cboSkRequired2) '1
                Catch ex As Exception
                    tempPositions.ReqSk(1) = ""
                End Try
                Try
                    tempPositions.ReqSk(2) = GetSelectedValue(cboSkRequired3) '1
                Catch ex As Exception
                    tempPositions.ReqSk(2) = ""
                End Try
                Try
                    tempPositions.ReqSkill(0) = GetSelectedValue(cboSkills1) '2
                Catch ex As Exception
                    tempPositions.ReqSkill(0) = ""
                End Try
                Try
                    tempPositions.ReqSkill(1) = GetSelectedValue(cboSkills2) '2
                Catch ex As Exception
                    tempPositions.ReqSkill(1) = ""
                End Try
                Try
                    tempPositions.ReqSkill(2) = GetSelectedValue(cboSkills3) '2
                Catch ex As Exception
                    tempPositions.ReqSkill(2) = ""
                End Try
                Dim strTest As String = ""
                Try
                    ' A test combo that cannot be read leaves strTest at "" and clears the whole
                    ' test slot.
                    strTest = GetSelectedValue(cboTest1) '1
                Catch ex As Exception
                End Try
                Dim strTestReq As String = ""
                Try
                    strTestReq = GetSelectedValue(cboTestRequired1) '1
                Catch ex As Exception
                End Try
                Dim intTestMin As Integer = 0
                Try
                    Integer.TryParse(txtTest1.Text, intTestMin) '1
                Catch ex As Exception
                End Try
                If strTest.Trim = "" Then
                    tempPositions.ReqTs(0) = ""
                    tempPositions.ReqTest(0) = ""
                    tempPositions.ReqTestScore(0) = 0
                Else
                    tempPositions.ReqTs(0) = strTestReq
                    tempPositions.ReqTest(0) = strTest
                    tempPositions.ReqTestScore(0) = intTestMin
                End If

                strTest = ""
                Try
                    strTest = GetSelectedValue(cboTest2) '1
                Catch ex As Exception
                End Try
                strTestReq = ""
                Try
                    strTestReq = GetSelectedValue(cboTestRequired2) '1
                Catch ex As Exception
                End Try
                intTestMin = 0
                Try
                    Integer.TryParse(txtTest2.Text, intTestMin) '1
                Catch ex As Exception
                End Try
                If strTest.Trim() = "" Then
                    tempPositions.ReqTs(1) = ""
                    tempPositions.ReqTest(1) = ""
                    tempPositions.ReqTestScore(1) = 0
                Else
                    tempPositions.ReqTs(1) = strTestReq
                    tempPositions.ReqTest(1) = strTest
                    tempPositions.ReqTestScore(1) = intTestMin
                End If

                strTest = ""
                Try
                    strTest = GetSelectedValue(cboTest3) '1
                Catch ex As Exception
                End Try
                strTestReq = ""
                Try
                    strTestReq = GetSelectedValue(cboTestRequired3) '1
                Catch ex As Exception
                End Try
                intTestMin = 0
                Try
                    Integer.TryParse(txtTest3.Text, intTestMin) '1
                Catch ex As Exception
                End Try
                If strTest.Trim() = "" Then
                    tempPositions.ReqTs(2) = ""
                    tempPositions.ReqTest(2) = ""
                    tempPositions.ReqTestScore(2) = 0
                Else
                    tempPositions.ReqTs(2) = strTestReq
                    tempPositions.ReqTest(2) = strTest
                    tempPositions.ReqTestScore(2) = intTestMin
                End If

                strTest = ""
                Try
                    strTest = GetSelectedValue(cboTest4) '1
                Catch ex As Exception
                End Try
                strTestReq = ""
                Try
                    strTestReq = GetSelectedValue(cboTestRequired4) '1
                Catch ex As Exception
                End Try
                intTestMin = 0
                Try
                    Integer.TryParse(txtTest4.Text, intTestMin) '1
                Catch ex As Exception
                End Try
                If strTest.Trim() = "" Then
                    tempPositions.ReqTs(3) = ""
                    tempPositions.ReqTest(3) = ""
                    tempPositions.ReqTestScore(3) = 0
                Else
                    tempPositions.ReqTs(3) = strTestReq
                    tempPositions.ReqTest(3) = strTest
                    tempPositions.ReqTestScore(3) = intTestMin
                End If

                strTest = ""
                Try
                    strTest = GetSelectedValue(cboTest5) '1
                Catch ex As Exception
                End Try
                strTestReq = ""
                Try
                    strTestReq = GetSelectedValue(cboTestRequired5) '1
                Catch ex As Exception
                End Try
                intTestMin = 0
                Try
                    Integer.TryParse(txtTest5.Text, intTestMin) '1
                Catch ex As Exception
                End Try
                If strTest.Trim() = "" Then
                    tempPositions.ReqTs(4) = ""
                    tempPositions.ReqTest(4) = ""
                    tempPositions.ReqTestScore(4) = 0
                Else
                    tempPositions.ReqTs(4) = strTestReq
                    tempPositions.ReqTest(4) = strTest
                    tempPositions.ReqTestScore(4) = intTestMin
                End If

                strTest = ""
                Try
                    strTest = GetSelectedValue(cboTest6) '1
                Catch ex As Exception
                End Try
                strTestReq = ""
                Try
                    strTestReq = GetSelectedValue(cboTestRequired6) '1
                Catch ex As Exception
                End Try
                intTestMin = 0
                Try
                    Integer.TryParse(txtTest6.Text, intTestMin) '1
                Catch ex As Exception
                End Try
                If strTest.Trim() = "" Then
                    tempPositions.ReqTs(5) = ""
                    tempPositions.ReqTest(5) = ""
                    tempPositions.ReqTestScore(5) = 0
                Else
                    tempPositions.ReqTs(5) = strTestReq
                    tempPositions.ReqTest(5) = strTest
                    tempPositions.ReqTestScore(5) = intTestMin
                End If

                Try
                    ' Experience required flags are kept on their own here too, independent of the
                    ' experience types read next.
                    tempPositions.ReqEx(0) = GetSelectedValue(cboExpRequired1) '1
                Catch ex As Exception
                    tempPositions.ReqEx(0) = ""
                End Try
                Try
                    tempPositions.ReqEx(1) = GetSelectedValue(cboExpRequired2) '1
                Catch ex As Exception
                    tempPositions.ReqEx(1) = ""
                End Try
                Try
                    tempPositions.ReqEx(2) = GetSelectedValue(cboExpRequired3) '1
                Catch ex As Exception
                    tempPositions.ReqEx(2) = ""
                End Try

                Dim strExp As String = ""
                Dim intExpYears As Integer = 0
                Try
                    strExp = GetSelectedValue(cboExperience1) '1
                Catch ex As Exception
                End Try
                Try
                    Integer.TryParse(txtYears1.Text, intExpYears) '1
                Catch ex As Exception
                End Try
                If strExp.Trim = "" Then
                    tempPositions.ReqExperience(0) = ""
                    tempPositions.ReqExpYears(0) = 0
                Else
                    tempPositions.ReqExperience(0) = strExp
                    tempPositions.ReqExpYears(0) = intExpYears
                End If

                strExp = ""
                intExpYears = 0
                Try
                    strExp = GetSelectedValue(cboExperience2) '1
                Catch ex As Exception
                End Try
                Try
                    Integer.TryParse(txtYears2.Text, intExpYears) '1
                Catch ex As Exception
                End Try
                If strExp.Trim = "" Then
                    tempPositions.ReqExperience(1) = ""
                    tempPositions.ReqExpYears(1) = 0
                Else
                    tempPositions.ReqExperience(1) = strExp
                    tempPositions.ReqExpYears(1) = intExpYears
                End If

                strExp = ""
                intExpYears = 0
                Try
                    strExp = GetSelectedValue(cboExperience3) '1
                Catch ex As Exception
                End Try
                Try
                    Integer.TryParse(txtYears3.Text, intExpYears) '1
                Catch ex As Exception
                End Try
                If strExp.Trim = "" Then
                    tempPositions.ReqExperience(2) = ""
                    tempPositions.ReqExpYears(2) = 0
                Else
                    tempPositions.ReqExperience(2) = strExp
                    tempPositions.ReqExpYears(2) = intExpYears
                End If

                ' _PositionRecord is replaced before the accounts are built so they pick up this
                ' record's key. It stays replaced even if the add below fails.
                _PositionRecord = tempPositions

                ' internalAcctControl is set up before any grid text is written into it, so
                ' ClipText is read under the same setup in both branches.
                SetUpAccountLookup(internalAcctControl, False)

                Dim _AccountRecord() As D_POSITION_ACCT = Nothing
                Dim i As Integer = 0
                Dim accountCount As Integer = -1
                ' Same account scan as the update branch, so rows 0 to 23 only, packed into
                ' consecutive slots.
                For i = 0 To 23
                    Dim griddedValue As String = ""
                    Try
                        ' The account scan reads _PositionRecord, which now holds tempPositions,
                        ' so every account gets the new record's RefDi, RefYear and Code.
                        griddedValue = grdMain.Rows(i).Cells(CAccount).Value
                    Catch ex As Exception
                    End Try
                    If Not IsNothing(griddedValue) Then
                        internalAcctControl.Text = griddedValue
                        If internalAcctControl.ClipText <> "" Then
                            accountCount += 1
                            ReDim Preserve _AccountRecord(accountCount)
                            _AccountRecord(accountCount).Dist = _PositionRecord.RefDi
                            _AccountRecord(accountCount).Year = _PositionRecord.RefYear
                            _AccountRecord(accountCount).Code = _PositionRecord.Code
                            _AccountRecord(accountCount).Acctclass = internalAcctControl.ClipText
                            Dim strDate As String = ""
                            Try
                                strDate = FormatTELTANORDate(grdMain.GetCellValue(CEnd, i))
                            Catch ex As Exception
                            End Try
                            If Not IsDate(strDate) Then
                                _AccountRecord(accountCount).DateEnd = TELTANORDateTimePicker2.ZERO_DATE '8
                            Else
                                _AccountRecord(accountCount).DateEnd = CDate(strDate) '8
                            End If
                            strDate = ""
                            Try
                                strDate = FormatTELTANORDate(grdMain.GetCellValue(CStart, i))
                            Catch ex As Exception
                            End Try
                            If Not IsDate(strDate) Then
                                _AccountRecord(accountCount).DateStart = TELTANORDateTimePicker2.ZERO_DATE '8
                            Else
                                _AccountRecord(accountCount).DateStart = CDate(strDate) '8
                            End If
                            Dim strPercent As String = ""
                            Try
                                strPercent = Trim(grdMain.GetCellValue(CPercent, i))
                            Catch ex As Exception

                            End Try
                            If strPercent = "" Then
                                _AccountRecord(accountCount).Percent = 0 '6
                            Else
                                _AccountRecord(accountCount).Percent = CDbl(strPercent) '6
                            End If
                            'POSITION WORK LOCATION FLAG
                            Dim WorkLocation As String = Nothing
                            Try
                                WorkLocation = grdMain.GetCellValue(CXColumn, i)
                            Catch ex As Exception
                            End Try
                            If IsNothing(WorkLocation) Then
                                _AccountRecord(accountCount).WkLocFlag = " "
                            Else
                                _AccountRecord(accountCount).WkLocFlag = WorkLocation
                            End If
                        End If
                    End If
                Next i
                ' Publishes the local array to the field read by AddPositionRecord and
                ' AddAccountRecord; the local shadows it.
                Me._AccountRecord = _AccountRecord
                AddPositionRecord()

                ' If adding the position fails, nothing is appended to _PositionsOriginal, no
                ' message is shown and Dirty keeps its value.
                If Not _booPositionRecordUpdated Then
                    _booRecordUpdated = False
                    Return Nothing
                Else
                    ' AddAccountRecord is skipped when no account row was kept, and the save still
                    ' counts as successful.
                    If Not IsNothing(_AccountRecord) Then
                        AddAccountRecord()
                        ' At this point the position has already been added. Returning here leaves
                        ' it in place, with Dirty unchanged and no entry appended to
                        ' _PositionsOriginal.
                        If Not _booAccountRecordUpdated Then
                            _booRecordUpdated = False
                            Return Nothing
                        End If
                    End If
                    ' A new position with no account rows reaches this line too and counts as a
                    ' full success.
                    _booRecordUpdated = True
                    Me.Dirty = False
                End If
            End If

            ' If Mode matched neither branch, _booRecordUpdated still holds the False set at the
            ' top. No message is shown and nothing is written.
            If _booRecordUpdated Then
                ' The same code string is used in the message and to find the row in the main
                ' list.
                Dim strPositionDisplayed As String = GetFixedLengthString(_PositionRecord.Code.ToString, 6, "0"c, False)
                ' Mode is tested again so the message says "Added" for an insert and "Saved" for
                ' an update.
                If Mode = DATA_FORM_MODE.ByValInsertMode Then
                    MessageBox.Show("Position " & strPositionDisplayed & " Added", "Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Try
                        ' Appends the new record to _PositionsOriginal: ReDim Preserve to index
                        ' Length grows it by one, e.g. length 4 becomes 5 with the record at index
                        ' 4. A Nothing array becomes a one-element array. A failure here is
                        ' ignored and does not undo the save.
                        If Not _PositionsOriginal Is Nothing Then
                            ReDim Preserve _PositionsOriginal(_PositionsOriginal.Length)
                            ' The record placed in the new last slot is _PositionRecord, which is
                            ' the freshly added record at this point.
                            _PositionsOriginal(_PositionsOriginal.Length - 1) = _PositionRecord
                        Else
                            ReDim _PositionsOriginal(0)
                            _PositionsOriginal(_PositionsOriginal.Length - 1) = _PositionRecord
                        End If
                    Catch ex As Exception
                    End Try
                ElseIf Mode = DATA_FORM_MODE.ByValUpdateMode Then
                    MessageBox.Show("Position " & strPositionDisplayed & " Saved", "Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                ' The grid is reloaded before GoToRowForCode so that a newly added position is
                ' present to be selected.
                EntryPoint._mainForm.ReloadGrid()
                ' GoToRowForCode receives the same formatted code that was shown in the message
                ' box.
                EntryPoint._mainForm.GoToRowForCode(strPositionDisplayed, 1)
                ' The main form has just been reloaded and moved to the saved row, so this form is
                ' raised back above it for further editing.
                Me.BringToFront()
            End If
        End With
        ' Returns Nothing on success too; the outcome is reported only through _booRecordUpdated.
        Return Nothing

    End Function

End Class
