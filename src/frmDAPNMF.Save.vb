' Gathers everything on the position maintenance form into three things: a position record, a
' requirements record and an array of position-account records. It then passes them to the form's
' update or add routines and reports the result. Save first commits pending control edits and runs
' ValidSaveData. In EDIT_REQUEST mode it overwrites fields of the loaded _PositionRecord and calls
' UpdatePositionRecord, then UpdateAccountRecord. In ADD_REQUEST mode it builds a new record and
' calls AddPositionRecord, then AddAccountRecord. _PositionRecord, _RequiredRecord and
' _AccountRecord are filled before those calls, and success is read back from
' _booPositionRecordUpdated and _booAccountRecordUpdated. The function returns Nothing every time,
' and only when _booRecordUpdated ends True are the allocation records, the global position list,
' the message and the main grid handled.
Partial Public Class frmDAPNMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile


    ''' <summary>
    ''' Callers learn the outcome from _booRecordUpdated, not from the return value. A Mode that is
    ''' neither EDIT_REQUEST nor ADD_REQUEST skips both branches, writes nothing and leaves the flag
    ''' False.
    ''' </summary>
    Public Function Save() As Object Implements _IComplicatedMasterFile.Save

        'Handle the Save method here
        Dim obj As DataRow

        ' The flag is cleared before any work, so every early exit reports that nothing was saved:
        ' failed validation, a failed position write or a failed account write.
        _booRecordUpdated = False

        Try
            ' Moving focus to the position box takes it away from whichever control had it, which
            ' can raise that control's Leave and validation events so an edit still in progress is
            ' committed before values are read. A failure to take focus is swallowed because the
            ' rest of the save does not depend on it.
            txtPosition.Focus()
        Catch ex As Exception

        End Try

        ' The job code selection handler is called directly with no sender and no event arguments,
        ' so whatever it applies for the current job code selection is in place before
        ' ValidSaveData checks the form.
        cboJobCode_SelectionChangeCommitted(Nothing, Nothing)

        ' A failed validation returns before any record is touched: _booRecordUpdated stays False,
        ' and no message, allocation save or grid reload happens.
        If (ValidSaveData()) = False Then
            Save = Nothing
            Exit Function
        End If


        ' Edit mode changes the already loaded _PositionRecord in place. A field whose Catch has
        ' no fallback therefore keeps the value it had when the record was loaded, while fields
        ' with a fallback are reset to blank or zero on a failed read.
        If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.EDIT_REQUEST Then
            With _PositionRecord
                ' Name and abbreviation are copied exactly as typed, so clearing either box stores
                ' an empty string.
                .Name = txtName.Text
                .NameAbbr = txtAbbr.Text
                Try
                    ' There is no fallback here. If the job code combo cannot supply a value, the
                    ' exception is swallowed and JobCode keeps its loaded value. JobCat, Location
                    ' and WorkCalendar below behave the same way.
                    .JobCode = GetSelectedValueInt(cboJobCode)
                Catch ex As Exception
                End Try
                Try
                    .JobCat = GetSelectedValueInt(cboCategory)
                Catch ex As Exception
                End Try
                Try
                    ' Integer.TryParse writes 0 into SupPos whenever the text is not a whole
                    ' number. Both "" and "12A" store 0, so a blank supervisor position clears the
                    ' old value instead of keeping it.
                    Integer.TryParse(UcD_PC_Position1.PositionNumber, .SupPos)
                Catch ex As Exception
                End Try
                .Comment = txtComment.Text
                .BoardDate = dtpBoardApprDate.DateOnScreen
                .StartDate = dtpPosStart.DateOnScreen
                .EndDate = dtpPosEnd.DateOnScreen
                .ApplOpenDate = dtpAppOpen.DateOnScreen
                .ApplCloseDate = dtpAppClose.DateOnScreen

                Try
                    ' Unlike JobCode, a failed status read stores an empty string rather than
                    ' keeping the loaded status. Most string fields filled from combos below
                    ' follow this reset-to-blank pattern.
                    .PositionStatus = GetSelectedValue(cboStatus)
                Catch ex As Exception
                    .PositionStatus = ""
                End Try
                Try
                    ' Rollover status uses the same reset rule: no usable selection stores an
                    ' empty string.
                    .RolloverStatus = GetSelectedValue(cboRollover)
                Catch ex As Exception
                    .RolloverStatus = ""
                End Try
                Try
                    .Location = GetSelectedValueInt(cboLocation)
                Catch ex As Exception
                End Try
                Try
                    .WorkCalendar = GetSelectedValueInt(cboWorkCalendar)
                Catch ex As Exception
                End Try
                Try
                    ' CDbl throws on blank or non-numeric text, and the Catch turns that into 0.
                    ' "10" stores 10, while "" or "ten" stores 0. Days per year and hours per day
                    ' below work the same way.
                    .MonthsYear = CDbl(txtMonthYear.Text)
                Catch ex As Exception
                    .MonthsYear = 0
                End Try
                Try
                    .DaysYear = CDbl(txtDaysYear.Text)
                Catch ex As Exception
                    .DaysYear = 0
                End Try
                Try
                    .HoursDay = CDbl(txtHoursDay.Text)
                Catch ex As Exception
                    .HoursDay = 0
                End Try
                ' Days per week is left-padded with zeros to at least two characters. "5" becomes
                ' "05", while "12" or longer text is stored unchanged; an empty box becomes "00".
                .DaysWeek = txtDaysWeek.Text.PadLeft(2, "0")
                .Shift = txtWorkShift.Text
                Try
                    ' CInt rounds fractional text to the nearest whole number, sending halves to
                    ' the even neighbour. "7.6" stores 8, "2.5" stores 2 and "3.5" stores 4. Blank
                    ' or non-numeric text lands in the Catch and stores 0.
                    .MaxOverlapDays = CInt(txtMaxOverlap.Text)
                Catch ex As Exception
                    .MaxOverlapDays = 0
                End Try
                Try
                    ' FTE and the FTE multiplier are converted with CDbl the same way, so an empty
                    ' box stores 0 rather than keeping the loaded figure.
                    .JobFte = CDbl(txtFTE.Text)
                Catch ex As Exception
                    .JobFte = 0
                End Try
                Try
                    .FteMultiplier = CDbl(txtFTEMultiplier.Text)
                Catch ex As Exception
                    .FteMultiplier = 0
                End Try
                Try
                    ' The multiplier checkbox is stored as a one-character flag in Rfu2: "Y" when
                    ' checked, "N" otherwise or if reading the box fails.
                    If (chkMultiplierEnabled.Checked) Then
                        .Rfu2 = "Y"
                    Else
                        .Rfu2 = "N"
                    End If
                Catch ex As Exception
                    .Rfu2 = "N"
                End Try

                Try
                    ' Schedule, range and step all come from the Placement1 control. When it
                    ' cannot supply them, schedule and step fall back to "00" and range to an
                    ' empty string.
                    .SchedNo = Placement1.SalarySchedule
                Catch ex As Exception
                    .SchedNo = "00"
                End Try
                Try
                    .SchedRange = Placement1.Range
                Catch ex As Exception
                    .SchedRange = ""
                End Try
                Try
                    .SchedStep = Placement1.Step
                Catch ex As Exception
                    .SchedStep = "00"
                End Try
                Try
                    ' The calculate flag and the benefit, projection, job sharing, contract,
                    ' experience and seniority codes that follow are all single combo reads that
                    ' store an empty string when no value can be read.
                    .CalcFlag = GetSelectedValue(cboCalculateFlag)
                Catch ex As Exception
                    .CalcFlag = ""
                End Try
                Try
                    ' The projection amount goes to BudgetPay through CDbl, so blank text stores
                    ' 0.
                    .BudgetPay = CDbl(txtProjectionAmt.Text)
                Catch ex As Exception
                    .BudgetPay = 0
                End Try
                Try
                    .UsePosForBens = GetSelectedValue(cboPosBenefits)
                Catch ex As Exception
                    .UsePosForBens = ""
                End Try
                Try
                    .OpenProjFlag = GetSelectedValue(cboProjOpen)
                Catch ex As Exception
                    .OpenProjFlag = ""
                End Try
                Try
                    .JobSharingRule = GetSelectedValue(cboJobSharing)
                Catch ex As Exception
                    .JobSharingRule = ""
                End Try
                Try
                    .ContractType = GetSelectedValue(cboContractType)
                Catch ex As Exception
                    .ContractType = ""
                End Try
                Try
                    .ExperienceType = GetSelectedValue(cboExperience)
                Catch ex As Exception
                    .ExperienceType = ""
                End Try
                Try
                    .SeniorityClass = GetSelectedValue(cboSeniority)
                Catch ex As Exception
                    .SeniorityClass = ""
                End Try

                Try
                    ' The five bonus combos fill BonusCode slots 0 to 4 in order. A combo with no
                    ' usable value empties its own slot without affecting the others.
                    .BonusCode(0) = GetSelectedValue(cboBonus1)
                Catch ex As Exception
                    .BonusCode(0) = ""
                End Try
                Try
                    .BonusCode(1) = GetSelectedValue(cboBonus2)
                Catch ex As Exception
                    .BonusCode(1) = ""
                End Try
                Try
                    .BonusCode(2) = GetSelectedValue(cboBonus3)
                Catch ex As Exception
                    .BonusCode(2) = ""
                End Try
                Try
                    .BonusCode(3) = GetSelectedValue(cboBonus4)
                Catch ex As Exception
                    .BonusCode(3) = ""
                End Try
                Try
                    .BonusCode(4) = GetSelectedValue(cboBonus5)
                Catch ex As Exception
                    .BonusCode(4) = ""
                End Try

                Dim X As Integer
                Dim benefitNumber As Integer
                Dim benefitSelected As Boolean
                X = 0
                ' Each benefits grid row holds a benefit number in column 0 and a selected flag in
                ' column 2. Numbers 1 to 32 set BenMaskX1 at number−1, and larger numbers set
                ' BenMaskX2 at number−33. So benefit 5 sets BenMaskX1(4), benefit 32 sets
                ' BenMaskX1(31), benefit 33 sets BenMaskX2(0) and benefit 40 sets BenMaskX2(7).
                ' Mask positions for benefits not listed in the grid keep their loaded characters.
                For X = 0 To grdBenefits.RowCount - 1
                    benefitNumber = CInt(grdBenefits.GetCellValue(0, X))
                    benefitSelected = CBool(grdBenefits.GetCellValue(2, X))

                    If benefitNumber <= 32 Then
                        ' A selected row writes "1" and an unselected row writes "0", so every
                        ' listed benefit is rewritten whether or not it changed.
                        If (benefitSelected) Then
                            .BenMaskX1(benefitNumber - 1) = "1"
                        Else
                            .BenMaskX1(benefitNumber - 1) = "0"
                        End If
                    Else
                        If (benefitSelected) Then
                            .BenMaskX2(benefitNumber - 33) = "1"
                        Else
                            .BenMaskX2(benefitNumber - 33) = "0"
                        End If
                    End If
                Next


                Try
                    ' EndEdit commits any approval cell still being edited, so its value reaches
                    ' _Approval_DataSet before the flags are copied.
                    grdApproval.EndEdit()
                    ' The data set helper runs on the approval data before the rows are read. Any
                    ' exception from it or from the loop below is swallowed, and the position is
                    ' still saved.
                    Call DataSetForceChangedRowsToUpdate(_Approval_DataSet)


                    ' FlagRfu is reset to five blanks first. If the approval data set is missing
                    ' or has no tables, the early Exit Try leaves all five flags blank.
                    .FlagRfu = "     "
                    If _Approval_DataSet Is Nothing Then Exit Try
                    If _Approval_DataSet.Tables Is Nothing Then Exit Try
                    If _Approval_DataSet.Tables.Count = 0 Then Exit Try

                    Dim approvalCount As Integer
                    approvalCount = 0
                    ' Each row of Table1 writes its gApprove text into the next character of
                    ' FlagRfu: the first row sets character 1, the second row character 2, and so
                    ' on. The Mid statement replaces at most one character, so an empty gApprove
                    ' leaves that position blank. A sixth row would start past the end of the
                    ' five-character string; the resulting exception ends the loop and keeps the
                    ' first five flags.
                    For Each obj In _Approval_DataSet.Tables("Table1").Rows
                        approvalCount = approvalCount + 1
                        Mid(.FlagRfu, approvalCount, 1) = obj("gApprove").ToString
                    Next
                Catch ex As Exception
                End Try

                Try
                    ' The pay rate has no fallback, so blank or non-numeric text leaves the loaded
                    ' SSAmount unchanged.
                    .SSAmount = CDbl(txtMPayRate.Text)
                Catch ex As Exception
                End Try


                'NOW HANDLE MASTER PAY CONTROLS
                Try
                    ' With no pay type selected, SSType is stored as a single blank rather than an
                    ' empty string.
                    If cmbMPayType.SelectedValue IsNot Nothing Then
                        .SSType = cmbMPayType.SelectedValue.ToString
                    Else
                        .SSType = " "
                    End If
                Catch ex As Exception

                End Try


                Try
                    ' The FTE factor checkbox maps to "Y" when checked and "N" when not.
                    If chkFTEF.Checked = True Then
                        .SSFteFactor = "Y"
                    Else
                        .SSFteFactor = "N"
                    End If
                Catch ex As Exception

                End Try
            End With


            'Create New REQUIRED record
            Dim _pcPosReq As New TELTANORSystem.Databases.PERPAY.D_PC_POS_REQ("Initialize")
            ' A new requirements record is built on every save and keyed by the position's RefDi,
            ' RefYear and Code. Every requirement slot below is set from the controls, so nothing
            ' from earlier requirement values carries over.
            _pcPosReq.RefDi = _PositionRecord.RefDi
            _pcPosReq.RefYear = _PositionRecord.RefYear
            _pcPosReq.Position = _PositionRecord.Code
            ' Dist and Year are integer forms of the RefDi and RefYear strings; for example, CInt
            ' turns "07" into 7.
            _pcPosReq.Dist = CInt(_pcPosReq.RefDi)
            _pcPosReq.Year = CInt(_PositionRecord.RefYear)

            'Must handle job title here
            'Validate Credentials Required
            Try
                ' Credential-required flags fill ReqCr slots 0 to 2 and the credential codes fill
                ' ReqCredential slots 0 to 2. Each slot is an empty string when its combo gives no
                ' value.
                _pcPosReq.ReqCr(0) = GetSelectedValue(cboCredReq1)
            Catch ex As Exception
                _pcPosReq.ReqCr(0) = ""
            End Try

            Try
                _pcPosReq.ReqCr(1) = GetSelectedValue(cboCredReq2)
            Catch ex As Exception
                _pcPosReq.ReqCr(1) = ""
            End Try

            Try
                _pcPosReq.ReqCr(2) = GetSelectedValue(cboCredReq3)
            Catch ex As Exception
                _pcPosReq.ReqCr(2) = ""
            End Try

            Try
                _pcPosReq.ReqCredential(0) = GetSelectedValue(cboCredentials1)
            Catch ex As Exception
                _pcPosReq.ReqCredential(0) = ""
            End Try

            Try
                _pcPosReq.ReqCredential(1) = GetSelectedValue(cboCredentials2)
            Catch ex As Exception
                _pcPosReq.ReqCredential(1) = ""
            End Try

            Try
                _pcPosReq.ReqCredential(2) = GetSelectedValue(cboCredentials3)
            Catch ex As Exception
                _pcPosReq.ReqCredential(2) = ""
            End Try

            Try
                ' The education-required flags and degree codes use the same three-slot pattern as
                ' the credentials above.
                _pcPosReq.ReqDt(0) = GetSelectedValue(cboEdRequired1)
            Catch ex As Exception
                _pcPosReq.ReqDt(0) = ""
            End Try


            Try
                _pcPosReq.ReqDt(1) = GetSelectedValue(cboEdRequired2)
            Catch ex As Exception
                _pcPosReq.ReqDt(1) = ""
            End Try

            Try
                _pcPosReq.ReqDt(2) = GetSelectedValue(cboEdRequired3)
            Catch ex As Exception
                _pcPosReq.ReqDt(2) = ""
            End Try

            Try
                _pcPosReq.ReqDegree(0) = GetSelectedValue(cboEdDegree1)
            Catch ex As Exception
                _pcPosReq.ReqDegree(0) = ""
            End Try

            Try
                _pcPosReq.ReqDegree(1) = GetSelectedValue(cboEdDegree2)
            Catch ex As Exception
                _pcPosReq.ReqDegree(1) = ""
            End Try

            Try
                _pcPosReq.ReqDegree(2) = GetSelectedValue(cboEdDegree3)
            Catch ex As Exception
                _pcPosReq.ReqDegree(2) = ""
            End Try
            Try
                ' Program values are integers, so a failed read stores 0 rather than an empty
                ' string.
                _pcPosReq.ReqProgGrad(0) = GetSelectedValueInt(cboEdProgram1)
            Catch ex As Exception
                _pcPosReq.ReqProgGrad(0) = 0
            End Try

            Try
                _pcPosReq.ReqProgGrad(1) = GetSelectedValueInt(cboEdProgram2)
            Catch ex As Exception
                _pcPosReq.ReqProgGrad(1) = 0
            End Try

            Try
                _pcPosReq.ReqProgGrad(2) = GetSelectedValueInt(cboEdProgram3)
            Catch ex As Exception
                _pcPosReq.ReqProgGrad(2) = 0
            End Try

            'Handle Subject1 List
            Dim Subjects As Integer
            Dim ReqSubr As String
            Subjects = 0
            Try
                ' A subject id of 0, whether from no selection or a failed read, marks this first
                ' subject slot as unused.
                Subjects = GetSelectedValueInt(cboSubject1)
            Catch ex As Exception

            End Try

            ReqSubr = ""
            Try
                ReqSubr = GetSelectedValue(cboSubRequired1)
            Catch ex As Exception

            End Try

            ' The required flag is kept only when a subject is chosen. Subject 0 with any flag
            ' selected stores an empty flag and subject 0, so a flag with no subject is never
            ' saved.
            If Subjects <> 0 Then
                _pcPosReq.ReqSu(0) = ReqSubr
                _pcPosReq.ReqSubject(0) = Subjects
            Else
                _pcPosReq.ReqSu(0) = ""
                _pcPosReq.ReqSubject(0) = 0
            End If

            'Handle Subject2 List
            Dim Subject2 As Integer
            Dim ReqSubr2 As String
            Subject2 = 0
            Try
                ' The second subject slot follows the same rule, writing index 1 of ReqSu and
                ' ReqSubject.
                Subject2 = GetSelectedValueInt(cboSubject2)
            Catch ex As Exception

            End Try
            ReqSubr2 = ""
            Try
                ReqSubr2 = GetSelectedValue(cboSubRequired2)
            Catch ex As Exception

            End Try

            ' Slot 1 is cleared entirely when Subject2 is 0, regardless of the second flag combo.
            If Subject2 <> 0 Then
                _pcPosReq.ReqSu(1) = ReqSubr2
                _pcPosReq.ReqSubject(1) = Subject2
            Else
                _pcPosReq.ReqSu(1) = ""
                _pcPosReq.ReqSubject(1) = 0
            End If


            'Handle Subject3 List
            Dim Subject3 As Integer
            Dim ReqSubr3 As String
            Subject3 = 0
            Try
                Subject3 = GetSelectedValueInt(cboSubject3)
            Catch ex As Exception

            End Try
            ReqSubr3 = ""
            Try
                ReqSubr3 = GetSelectedValue(cboSubRequired3)
            Catch ex As Exception

            End Try

            ' Slots 2 to 5 repeat the same pairing for subjects 3 to 6: the flag at a given index
            ' is saved only together with a non-zero subject at that index.
            If Subject3 <> 0 Then
                _pcPosReq.ReqSu(2) = ReqSubr3
                _pcPosReq.ReqSubject(2) = Subject3
            Else
                _pcPosReq.ReqSu(2) = ""
                _pcPosReq.ReqSubject(2) = 0
            End If


            'Handle Subject4 List
            Dim Subject4 As Integer
            Dim ReqSubr4 As String
            Subject4 = 0
            Try
                Subject4 = GetSelectedValueInt(cboSubject4)
            Catch ex As Exception

            End Try
            ReqSubr4 = ""
            Try
                ReqSubr4 = GetSelectedValue(cboSubRequired4)
            Catch ex As Exception

            End Try

            If Subject4 <> 0 Then
                _pcPosReq.ReqSu(3) = ReqSubr4
                _pcPosReq.ReqSubject(3) = Subject4
            Else
                _pcPosReq.ReqSu(3) = ""
                _pcPosReq.ReqSubject(3) = 0
            End If


            'Handle Subject5 List
            Dim Subject5 As Integer
            Dim ReqSubr5 As String
            Subject5 = 0
            Try
                Subject5 = GetSelectedValueInt(cboSubject5)
            Catch ex As Exception

            End Try
            ReqSubr5 = ""
            Try
                ReqSubr5 = GetSelectedValue(cboSubRequired5)
            Catch ex As Exception

            End Try

            If Subject5 <> 0 Then
                _pcPosReq.ReqSu(4) = ReqSubr5
                _pcPosReq.ReqSubject(4) = Subject5
            Else
                _pcPosReq.ReqSu(4) = ""
                _pcPosReq.ReqSubject(4) = 0
            End If


            'Handle Subject6 List
            Dim Subject6 As Integer
            Dim ReqSubr6 As String
            Subject6 = 0
            Try
                Subject6 = GetSelectedValueInt(cboSubject6)
            Catch ex As Exception

            End Try
            ReqSubr6 = ""
            Try
                ReqSubr6 = GetSelectedValue(cboSubRequired6)
            Catch ex As Exception

            End Try

            If Subject6 <> 0 Then
                _pcPosReq.ReqSu(5) = ReqSubr6
                _pcPosReq.ReqSubject(5) = Subject6
            Else
                _pcPosReq.ReqSu(5) = ""
                _pcPosReq.ReqSubject(5) = 0
            End If

            Try
                ' Skill-required flags and skill codes fill three slots each, independently of one
                ' another, so a flag can be saved with a blank skill code.
                _pcPosReq.ReqSk(0) = GetSelectedValue(cboSkRequired1)
            Catch ex As Exception
                _pcPosReq.ReqSk(0) = ""
            End Try

            Try
                _pcPosReq.ReqSk(1) = GetSelectedValue(cboSkRequired2)
            Catch ex As Exception
                _pcPosReq.ReqSk(1) = ""
            End Try

            Try
                _pcPosReq.ReqSk(2) = GetSelectedValue(cboSkRequired3)
            Catch ex As Exception
                _pcPosReq.ReqSk(2) = ""
            End Try

            Try
                _pcPosReq.ReqSkill(0) = GetSelectedValue(cboSkills1)
            Catch ex As Exception
                _pcPosReq.ReqSkill(0) = ""
            End Try

            Try
                _pcPosReq.ReqSkill(1) = GetSelectedValue(cboSkills2)
            Catch ex As Exception
                _pcPosReq.ReqSkill(1) = ""
            End Try

            Try
                _pcPosReq.ReqSkill(2) = GetSelectedValue(cboSkills3)
            Catch ex As Exception
                _pcPosReq.ReqSkill(2) = ""
            End Try

            'Handle Test1
            Dim Test1 As String
            Dim Test1Req As String
            Dim Score1 As Integer
            Test1 = ""
            Try
                Test1 = GetSelectedValue(cboTest1)
            Catch ex As Exception

            End Try

            Test1Req = ""
            Try
                Test1Req = GetSelectedValue(cboTestRequired1)
            Catch ex As Exception

            End Try


            Score1 = 0
            Try
                ' A score that is not a whole number becomes 0. "85" stores 85, while "85.5" or ""
                ' stores 0.
                Integer.TryParse(txtTest1.Text, Score1)
            Catch ex As Exception

            End Try

            ' A test slot counts only when a test code is chosen. A blank or whitespace-only code
            ' clears the required flag and the score too, even if a score was typed.
            If Test1.Trim = "" Then
                _pcPosReq.ReqTs(0) = ""
                _pcPosReq.ReqTest(0) = ""
                _pcPosReq.ReqTestScore(0) = 0
            Else
                _pcPosReq.ReqTs(0) = Test1Req
                _pcPosReq.ReqTest(0) = Test1
                _pcPosReq.ReqTestScore(0) = Score1
            End If

            'Handle Test2
            Dim Test2 As String
            Test2 = ""
            Dim Test2Req As String
            Dim Score2 As Integer
            Try
                Test2 = GetSelectedValue(cboTest2)
            Catch ex As Exception

            End Try
            Test2Req = ""
            Try
                Test2Req = GetSelectedValue(cboTestRequired2)
            Catch ex As Exception

            End Try
            Score2 = 0
            Try
                Integer.TryParse(txtTest2.Text, Score2)
            Catch ex As Exception

            End Try

            ' The second test is handled the same way at index 1: no test code means no flag and a
            ' score of 0.
            If Test2.Trim = "" Then
                _pcPosReq.ReqTs(1) = ""
                _pcPosReq.ReqTest(1) = ""
                _pcPosReq.ReqTestScore(1) = 0
            Else
                _pcPosReq.ReqTs(1) = Test2Req
                _pcPosReq.ReqTest(1) = Test2
                _pcPosReq.ReqTestScore(1) = Score2
            End If

            'Handle Test3
            Dim Test3 As String
            Test3 = ""
            Dim Test3Req As String
            Dim Score3 As Integer
            Try
                Test3 = GetSelectedValue(cboTest3)
            Catch ex As Exception

            End Try
            Test3Req = ""
            Try
                Test3Req = GetSelectedValue(cboTestRequired3)
            Catch ex As Exception

            End Try
            Score3 = 0
            Try
                Integer.TryParse(txtTest3.Text, Score3)
            Catch ex As Exception

            End Try
            ' Tests 3 to 6 use indexes 2 to 5 with the same rule that the test code decides
            ' whether flag and score are kept.
            If Test3.Trim = "" Then
                _pcPosReq.ReqTs(2) = ""
                _pcPosReq.ReqTest(2) = ""
                _pcPosReq.ReqTestScore(2) = 0
            Else
                _pcPosReq.ReqTs(2) = Test3Req
                _pcPosReq.ReqTest(2) = Test3
                _pcPosReq.ReqTestScore(2) = Score3
            End If

            'Handle Test4
            Dim Test4 As String
            Test4 = ""
            Dim Test4Req As String
            Dim Score4 As Integer
            Try
                Test4 = GetSelectedValue(cboTest4)
            Catch ex As Exception

            End Try
            Test4Req = ""
            Try
                Test4Req = GetSelectedValue(cboTestRequired4)
            Catch ex As Exception

            End Try
            Score4 = 0
            Try
                Integer.TryParse(txtTest4.Text, Score4)
            Catch ex As Exception

            End Try
            If Test4.Trim = "" Then
                _pcPosReq.ReqTs(3) = ""
                _pcPosReq.ReqTest(3) = ""
                _pcPosReq.ReqTestScore(3) = 0
            Else
                _pcPosReq.ReqTs(3) = Test4Req
                _pcPosReq.ReqTest(3) = Test4
                _pcPosReq.ReqTestScore(3) = Score4
            End If

            'Handle Test5
            Dim Test5 As String
            Test5 = ""
            Dim Test5Req As String
            Dim Score5 As Integer
            Try
                Test5 = GetSelectedValue(cboTest5)
            Catch ex As Exception

            End Try
            Test5Req = ""
            Try
                Test5Req = GetSelectedValue(cboTestRequired5)
            Catch ex As Exception

            End Try
            Score5 = 0
            Try
                Integer.TryParse(txtTest5.Text, Score5)
            Catch ex As Exception

            End Try
            If Test5.Trim = "" Then
                _pcPosReq.ReqTs(4) = ""
                _pcPosReq.ReqTest(4) = ""
                _pcPosReq.ReqTestScore(4) = 0
            Else
                _pcPosReq.ReqTs(4) = Test5Req
                _pcPosReq.ReqTest(4) = Test5
                _pcPosReq.ReqTestScore(4) = Score5
            End If

            'Handle Test6
            Dim Test6 As String
            Test6 = ""
            Dim Test6Req As String
            Dim Score6 As Integer
            Try
                Test6 = GetSelectedValue(cboTest6)
            Catch ex As Exception

            End Try
            Test6Req = ""
            Try
                Test6Req = GetSelectedValue(cboTestRequired6)
            Catch ex As Exception

            End Try
            Score6 = 0
            Try
                Integer.TryParse(txtTest6.Text, Score6)
            Catch ex As Exception

            End Try
            If Test6.Trim = "" Then
                _pcPosReq.ReqTs(5) = ""
                _pcPosReq.ReqTest(5) = ""
                _pcPosReq.ReqTestScore(5) = 0
            Else
                _pcPosReq.ReqTs(5) = Test6Req
                _pcPosReq.ReqTest(5) = Test6
                _pcPosReq.ReqTestScore(5) = Score6
            End If

            'Handle Experience
            Try
                ' Experience-required flags are set independently of the experience codes below,
                ' so a flag is saved even when the matching experience slot is blank.
                _pcPosReq.ReqEx(0) = GetSelectedValue(cboExpRequired1)
            Catch ex As Exception
                _pcPosReq.ReqEx(0) = ""
            End Try

            Try
                _pcPosReq.ReqEx(1) = GetSelectedValue(cboExpRequired2)
            Catch ex As Exception
                _pcPosReq.ReqEx(1) = ""
            End Try

            Try
                _pcPosReq.ReqEx(2) = GetSelectedValue(cboExpRequired3)
            Catch ex As Exception
                _pcPosReq.ReqEx(2) = ""
            End Try


            'Handle Experience1
            Dim Exp1 As String
            Exp1 = ""
            Try
                Exp1 = GetSelectedValue(cboExperience1)
            Catch ex As Exception

            End Try
            Dim Expy1 As Integer
            Expy1 = 0
            Try
                ' Years that are not a whole number become 0; "3" stores 3 and "2.5" stores 0.
                Integer.TryParse(txtYears1.Text, Expy1)
            Catch ex As Exception

            End Try

            ' Years of experience are stored only with an experience code. A blank code stores 0
            ' years even if years were typed.
            If Exp1.Trim = "" Then
                _pcPosReq.ReqExperience(0) = ""
                _pcPosReq.ReqExpYears(0) = 0
            Else
                _pcPosReq.ReqExperience(0) = Exp1
                _pcPosReq.ReqExpYears(0) = Expy1
            End If

            'Handle Experience2
            Dim Exp2 As String
            Exp2 = ""
            Try
                Exp2 = GetSelectedValue(cboExperience2)
            Catch ex As Exception

            End Try

            Dim Expy2 As Integer
            Expy2 = 0
            Try
                Integer.TryParse(txtYears2.Text, Expy2)
            Catch ex As Exception

            End Try

            ' The second and third experience slots apply the same code-then-years rule at indexes
            ' 1 and 2.
            If Exp2.Trim = "" Then
                _pcPosReq.ReqExperience(1) = ""
                _pcPosReq.ReqExpYears(1) = 0
            Else
                _pcPosReq.ReqExperience(1) = Exp2
                _pcPosReq.ReqExpYears(1) = Expy2
            End If

            'Handle Experience3
            Dim Exp3 As String
            Exp3 = ""
            Try
                Exp3 = GetSelectedValue(cboExperience3)
            Catch ex As Exception

            End Try

            Dim Expy3 As Integer
            Expy3 = 0
            Try
                Integer.TryParse(txtYears3.Text, Expy3)
            Catch ex As Exception

            End Try

            If Exp3.Trim = "" Then
                _pcPosReq.ReqExperience(2) = ""
                _pcPosReq.ReqExpYears(2) = 0
            Else
                _pcPosReq.ReqExperience(2) = Exp3
                _pcPosReq.ReqExpYears(2) = Expy3
            End If
            ' _RequiredRecord now holds the finished requirements before the position and account
            ' writes below.
            _RequiredRecord = _pcPosReq

            ' internalAcctControl is passed to SetUpAccountLookup before the loop. The loop then
            ' uses the control to turn each grid account value into the ClipText that is stored.
            SetUpAccountLookup(internalAcctControl, False)


            '*******************************************************
            'BEGIN REPLACEMENT CODE OF 2-26-19 TO CORRECT ERROR USED TO SAVE THEM MASTER POSITION ACCOUNT RECORDS
            '******************************************************
            Dim tArr() As TELTANORSystem.Databases.PERPAY.D_POSITION_ACCT = Nothing
            Dim countX As Integer
            Dim count As Integer
            countX = 0
            ' count starts at -1, so the first kept row grows tArr to index 0.
            count = -1

            ' The loop scans rows 0 through 23 of grdMain, 24 in all. If a row cannot be read,
            ' acctClass stays an empty string.
            For countX = 0 To 23

                Dim acctClass As String
                acctClass = ""
                Try
                    acctClass = CStr(grdMain.Rows(countX).Cells(CAccount).Value)
                Catch ex As Exception
                End Try


                ' CStr of a cell holding Nothing gives Nothing, so a row with an empty account
                ' cell is skipped before the control is touched.
                If IsNothing(acctClass) Then Continue For

                internalAcctControl.Text = acctClass
                ' The account text is passed through internalAcctControl, and ClipText is what is
                ' tested and stored. A value whose ClipText comes back empty is dropped and adds
                ' no element.
                If internalAcctControl.ClipText = "" Then Continue For

                count = count + 1
                ' tArr grows by one element per kept row, so it stays contiguous. If only rows 0
                ' and 3 hold accounts, tArr has two elements: index 0 from row 0 and index 1 from
                ' row 3. If no row is kept, tArr stays Nothing.
                ReDim Preserve tArr(count)


                ' Each account record is keyed by the district, year and code of _PositionRecord,
                ' so the accounts always carry the same keys as the position being saved.
                tArr(count).Dist = _PositionRecord.RefDi
                tArr(count).Year = _PositionRecord.RefYear
                tArr(count).Code = _PositionRecord.Code
                tArr(count).Acctclass = internalAcctControl.ClipText

                Dim Zdate As String
                Zdate = ""
                Try
                    ' If the end-date cell cannot be read or formatted, Zdate stays "" and the
                    ' test below stores ZERO_DATE.
                    Zdate = FormatTELTANORDate(grdMain.GetCellValue(CEnd, countX))
                Catch ex As Exception
                    Exit Try
                End Try

                ' Text that is not a date, or that isZeroDate accepts, is stored as the date
                ' picker's ZERO_DATE. Only a real date is converted with CDate.
                If Not IsDate(Zdate) OrElse isZeroDate(Zdate) = True Then
                    tArr(count).DateEnd = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
                Else
                    tArr(count).DateEnd = CDate(Zdate)
                End If

                Dim sZdate As String
                sZdate = ""
                Try
                    sZdate = FormatTELTANORDate(grdMain.GetCellValue(CStart, countX))
                Catch ex As Exception
                    Exit Try
                End Try

                ' The start date follows the same rule as the end date: unreadable, non-date or
                ' zero-date text becomes ZERO_DATE.
                If Not IsDate(sZdate) OrElse isZeroDate(sZdate) = True Then
                    tArr(count).DateStart = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
                Else
                    tArr(count).DateStart = CDate(sZdate)
                End If

                Dim nPercent As String

                nPercent = ""
                Try
                    ' The percent cell is trimmed before the blank test, so " 25 " stores 25 and a
                    ' cell of spaces stores 0.
                    nPercent = Trim(CStr(grdMain.GetCellValue(CPercent, countX)))
                Catch ex As Exception
                End Try
                If nPercent = "" Then
                    tArr(count).Percent = 0
                Else
                    tArr(count).Percent = CDbl(nPercent)
                End If
                Dim WkLocFlag As String
                WkLocFlag = Nothing

                Try
                    WkLocFlag = CStr(grdMain.GetCellValue(CXColumn, countX))
                Catch ex As Exception
                End Try

                ' A location flag cell with no value stores a single blank.
                If IsNothing(WkLocFlag) Then
                    tArr(count).WkLocFlag = " "
                Else
                    tArr(count).WkLocFlag = WkLocFlag
                End If
                '------------------------------------------------------------
            Next


            'Should always have default account
            _AccountRecord = tArr
            '*******************************************************
            '*FINAL CHECK FOR BENEFITS AND ALSO REQUIRED QUALIFICATIONS, RATE, TYPE, FTE FACTOR
            '*ALSO Handle NOW Must add the benefits here
            '*******************************************************

            UpdatePositionRecord()
            ' The account update is attempted only after the position update reports success. On
            ' failure Save exits with _booRecordUpdated False, so no message or grid reload
            ' follows.
            If _booPositionRecordUpdated = False Then
                _booRecordUpdated = False
                Exit Function
            End If


            'Must skip accounts update if nothing is there???

            UpdateAccountRecord()
            ' The edit counts as saved only when the account update also succeeds, and only then
            ' is the form marked not dirty. UpdateAccountRecord is called even when no grid row
            ' produced an account and _AccountRecord is Nothing.
            If _booAccountRecordUpdated = False Then
                _booRecordUpdated = False
                Exit Function
            Else
                _booRecordUpdated = True
                Me.Dirty = False
            End If
        End If

        ' Add mode builds a new D_PC_POSITION from scratch. Fields the form does not collect get
        ' fixed starting values. The new object replaces _PositionRecord before the requirements
        ' and accounts are keyed from it.
        If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_REQUEST Then
            '*********************************************************
            'If save procedure is different during ADD
            'Create New position Record
            Dim _newPosition As New TELTANORSystem.Databases.PERPAY.D_PC_POSITION("Initialize")
            ' A new position always belongs to the user's district and the current two-digit year.
            ' Dist and Year below hold the same values as integers.
            _newPosition.RefDi = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo
            _newPosition.RefYear = CurrentYear2Digits

            ' When _UseOdometer is set and the position box holds "*AUTO*", Code is left at 0.
            ' Otherwise numeric text is parsed: "123" gives 123. "12.5" passes IsNumeric but fails
            ' Int32.TryParse, giving 0, and any non-numeric text also gives 0.
            If _UseOdometer = True AndAlso Me.txtPosition.Text = "*AUTO*" Then
                _newPosition.Code = 0
            ElseIf IsNumeric(Me.txtPosition.Text) Then
                int32.TryParse(Me.txtPosition.Text, _newPosition.Code)
            Else
                _newPosition.Code = 0
            End If
            ' The Fm reference fields start as "00", "00" and 0 on every new position.
            _newPosition.RefDiFm = "00"
            _newPosition.RefYearFm = "00"
            _newPosition.CodeFm = 0
            _newPosition.Dist = CInt(TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo)
            _newPosition.Year = CInt(CurrentYear2Digits)

            ' The salary schedule's district and year are tied to the user's district and the
            ' current year; only the schedule number comes from Placement1.
            _newPosition.SchedDi = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo
            _newPosition.SchedYr = CurrentYear2Digits

            Try
                _newPosition.SchedNo = Placement1.SalarySchedule
            Catch ex As Exception
                _newPosition.SchedNo = "00"
            End Try
            _newPosition.StartDate = dtpPosStart.DateOnScreen
            _newPosition.EndDate = dtpPosEnd.DateOnScreen

            _newPosition.BoardDate = dtpBoardApprDate.DateOnScreen

            _newPosition.Name = txtName.Text
            _newPosition.NameAbbr = txtAbbr.Text

            Try
                _newPosition.Location = GetSelectedValueInt(cboLocation)
            Catch ex As Exception
            End Try

            ' Notice, PayRate, BudgetBenefits, Rfu6 and PayType are not collected by the form;
            ' they start empty or zero on a new position.
            _newPosition.Notice = ""

            'BudgetProjection!!!
            _newPosition.PayRate = 0

            Try
                ' Add mode uses Double.TryParse instead of CDbl, which writes 0 into BudgetPay for
                ' blank or bad text without throwing. JobFte and FteMultiplier below use the same
                ' call.
                Double.TryParse(txtProjectionAmt.Text, _newPosition.BudgetPay)
            Catch ex As Exception
                _newPosition.BudgetPay = 0
            End Try

            _newPosition.BudgetBenefits = 0
            _newPosition.Rfu6 = ""
            ' Days per week uses the same zero padding as in edit mode, so "5" is stored as "05".
            _newPosition.DaysWeek = txtDaysWeek.Text.PadLeft(2, "0")
            _newPosition.Shift = txtWorkShift.Text
            Try
                ' CInt rounds just as in edit mode, and blank or non-numeric text stores 0 days of
                ' overlap.
                _newPosition.MaxOverlapDays = CInt(txtMaxOverlap.Text)
            Catch ex As Exception
                _newPosition.MaxOverlapDays = 0
            End Try
            _newPosition.PayType = ""
            Try
                Double.TryParse(txtFTE.Text, _newPosition.JobFte)
            Catch ex As Exception
                _newPosition.JobFte = 0
            End Try
            Try
                Double.TryParse(txtFTEMultiplier.Text, _newPosition.FteMultiplier)
            Catch ex As Exception
                _newPosition.FteMultiplier = 0
            End Try
            Try
                If (chkMultiplierEnabled.Checked) Then
                    _newPosition.Rfu2 = "Y"
                Else
                    _newPosition.Rfu2 = "N"
                End If
            Catch ex As Exception
                _newPosition.Rfu2 = "N"
            End Try

            Try
                ' With no usable category or job code, the exception is swallowed and the field
                ' keeps whatever value the new record started with.
                _newPosition.JobCat = GetSelectedValueInt(cboCategory)
            Catch ex As Exception

            End Try

            Try
                _newPosition.JobCode = GetSelectedValueInt(cboJobCode)
            Catch ex As Exception

            End Try

            Try
                _newPosition.SchedRange = Placement1.Range
            Catch ex As Exception
                _newPosition.SchedRange = ""
            End Try

            Try
                _newPosition.SchedStep = Placement1.Step
            Catch ex As Exception
                _newPosition.SchedStep = "00"
            End Try

            Try
                _newPosition.CalcFlag = GetSelectedValue(cboCalculateFlag)
            Catch ex As Exception
                _newPosition.CalcFlag = ""
            End Try
            Try
                _newPosition.ExperienceType = GetSelectedValue(cboExperience)
            Catch ex As Exception
                _newPosition.ExperienceType = ""
            End Try

            _newPosition.ApplOpenDate = dtpAppOpen.DateOnScreen
            _newPosition.ApplCloseDate = dtpAppClose.DateOnScreen

            Try
                _newPosition.SeniorityClass = GetSelectedValue(cboSeniority)
            Catch ex As Exception
                _newPosition.SeniorityClass = ""
            End Try

            ' Bonus, BonusPct, PerDiem, SplitFlag and Rfu3 are not on the form and start as zero
            ' or empty.
            _newPosition.Bonus = 0
            _newPosition.BonusPct = 0
            _newPosition.PerDiem = 0

            _newPosition.SplitFlag = ""
            Try
                ' A blank or non-numeric supervisor position gives SupPos 0 through TryParse, and
                ' SupDiNo is still set to the user's district. The "00" fallback applies only if
                ' an exception is raised.
                Integer.TryParse(UcD_PC_Position1.PositionNumber, _newPosition.SupPos)

                _newPosition.SupDiNo = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo
            Catch ex As Exception
                _newPosition.SupPos = 0
                _newPosition.SupDiNo = "00"
            End Try

            _newPosition.Rfu3 = ""

            Try
                _newPosition.ContractType = GetSelectedValue(cboContractType)
            Catch ex As Exception
                _newPosition.ContractType = ""
            End Try

            Try
                ' WorkCalendar and Location have no fallback, so a missing selection leaves their
                ' starting values.
                _newPosition.WorkCalendar = GetSelectedValueInt(cboWorkCalendar)
            Catch ex As Exception

            End Try


            Try
                _newPosition.PositionStatus = GetSelectedValue(cboStatus)
            Catch ex As Exception
                _newPosition.PositionStatus = ""
            End Try

            Try
                _newPosition.RolloverStatus = GetSelectedValue(cboRollover)
            Catch ex As Exception
                _newPosition.RolloverStatus = ""
            End Try

            Try
                ' Months, days per year and hours per day use CDbl here as in edit mode, so blank
                ' text lands in the Catch and stores 0.
                _newPosition.MonthsYear = CDbl(txtMonthYear.Text)
            Catch ex As Exception
                _newPosition.MonthsYear = 0
            End Try

            Try
                _newPosition.DaysYear = CDbl(txtDaysYear.Text)
            Catch ex As Exception
                _newPosition.DaysYear = 0
            End Try

            Try
                _newPosition.HoursDay = CDbl(txtHoursDay.Text)
            Catch ex As Exception
                _newPosition.HoursDay = 0
            End Try

            Try
                _newPosition.JobSharingRule = GetSelectedValue(cboJobSharing)
            Catch ex As Exception
                _newPosition.JobSharingRule = ""
            End Try

            Try
                _newPosition.UsePosForBens = GetSelectedValue(cboPosBenefits)
            Catch ex As Exception
                _newPosition.UsePosForBens = ""
            End Try

            Try
                _newPosition.OpenProjFlag = GetSelectedValue(cboProjOpen)
            Catch ex As Exception
                _newPosition.OpenProjFlag = ""
            End Try

            _newPosition.Comment = txtComment.Text

            'Must skip accounts update if nothing is there???

            Try
                _newPosition.BonusCode(0) = GetSelectedValue(cboBonus1)
            Catch ex As Exception
                _newPosition.BonusCode(0) = ""
            End Try

            Try
                _newPosition.BonusCode(1) = GetSelectedValue(cboBonus2)
            Catch ex As Exception
                _newPosition.BonusCode(1) = ""
            End Try

            Try
                _newPosition.BonusCode(2) = GetSelectedValue(cboBonus3)
            Catch ex As Exception
                _newPosition.BonusCode(2) = ""
            End Try

            Try
                _newPosition.BonusCode(3) = GetSelectedValue(cboBonus4)
            Catch ex As Exception
                _newPosition.BonusCode(3) = ""
            End Try

            Try
                _newPosition.BonusCode(4) = GetSelectedValue(cboBonus5)
            Catch ex As Exception
                _newPosition.BonusCode(4) = ""
            End Try


            Dim j As Integer
            Dim bnIndex As Integer
            Dim bnAction As Boolean

            ' Benefits use the same split as in edit mode. Benefit 32 sets BenMaskX1(31) and
            ' benefit 33 sets BenMaskX2(0). Positions for benefits absent from the grid keep the
            ' new record's starting characters.
            For j = 0 To grdBenefits.RowCount - 1
                bnIndex = CInt(grdBenefits.GetCellValue(0, j))
                bnAction = CBool(grdBenefits.GetCellValue(2, j))

                If bnIndex <= 32 Then
                    If bnAction = True Then
                        _newPosition.BenMaskX1(bnIndex - 1) = "1"
                    Else
                        _newPosition.BenMaskX1(bnIndex - 1) = "0"
                    End If
                Else
                    If bnAction = True Then
                        _newPosition.BenMaskX2(bnIndex - 33) = "1"
                    Else
                        _newPosition.BenMaskX2(bnIndex - 33) = "0"
                    End If
                End If
            Next


            Try
                ' The approval grid edit is committed before the flags are read, as in edit mode.
                grdApproval.EndEdit()
                Call DataSetForceChangedRowsToUpdate(_Approval_DataSet)


                ' FlagRfu starts as five blanks and stays that way when no approval table is
                ' available.
                _newPosition.FlagRfu = "     "
                If _Approval_DataSet Is Nothing Then Exit Try
                If _Approval_DataSet.Tables Is Nothing Then Exit Try
                If _Approval_DataSet.Tables.Count = 0 Then Exit Try

                Dim approvalCount As Integer
                approvalCount = 0
                For Each obj In _Approval_DataSet.Tables("Table1").Rows
                    approvalCount = approvalCount + 1
                    ' Approval rows fill FlagRfu characters 1 onward in row order, one character
                    ' per row, exactly as in the edit branch.
                    Mid(_newPosition.FlagRfu, approvalCount, 1) = obj("gApprove").ToString
                Next
            Catch ex As Exception
            End Try


            Try
                ' Blank or non-numeric pay rate text leaves SSAmount at the new record's starting
                ' value.
                _newPosition.SSAmount = CDbl(txtMPayRate.Text)
            Catch ex As Exception
            End Try

            'NOW HANDLE MASTER PAY CONTROLS
            Try
                ' With no pay type selected, SSType is stored as a single blank.
                If cmbMPayType.SelectedValue IsNot Nothing Then
                    _newPosition.SSType = cmbMPayType.SelectedValue.ToString
                Else
                    _newPosition.SSType = " "
                End If
            Catch ex As Exception

            End Try


            Try
                ' The FTE factor checkbox again maps to "Y" or "N".
                If chkFTEF.Checked = True Then
                    _newPosition.SSFteFactor = "Y"
                Else
                    _newPosition.SSFteFactor = "N"
                End If
            Catch ex As Exception

            End Try

            'Need to add infomation

            _PositionRecord = _newPosition

            'Create New REQUIRED record
            Dim _pcPosReq As New TELTANORSystem.Databases.PERPAY.D_PC_POS_REQ("Initialize")
            ' _PositionRecord now refers to the new record, so Position takes the code parsed from
            ' the box, or 0 in the *AUTO* case.
            _pcPosReq.RefDi = _PositionRecord.RefDi
            _pcPosReq.RefYear = _PositionRecord.RefYear
            _pcPosReq.Position = _PositionRecord.Code
            _pcPosReq.Dist = CInt(_pcPosReq.RefDi)
            _pcPosReq.Year = CInt(_PositionRecord.RefYear)

            'Must handle job title here
            'Validate Credentials Required
            Try
                ' The credential, education and degree slots below are filled exactly as in edit
                ' mode, each blank when its combo gives nothing.
                _pcPosReq.ReqCr(0) = GetSelectedValue(cboCredReq1)
            Catch ex As Exception
                _pcPosReq.ReqCr(0) = ""
            End Try

            Try
                _pcPosReq.ReqCr(1) = GetSelectedValue(cboCredReq2)
            Catch ex As Exception
                _pcPosReq.ReqCr(1) = ""
            End Try

            Try
                _pcPosReq.ReqCr(2) = GetSelectedValue(cboCredReq3)
            Catch ex As Exception
                _pcPosReq.ReqCr(2) = ""
            End Try

            Try
                _pcPosReq.ReqCredential(0) = GetSelectedValue(cboCredentials1)
            Catch ex As Exception
                _pcPosReq.ReqCredential(0) = ""
            End Try

            Try
                _pcPosReq.ReqCredential(1) = GetSelectedValue(cboCredentials2)
            Catch ex As Exception
                _pcPosReq.ReqCredential(1) = ""
            End Try

            Try
                _pcPosReq.ReqCredential(2) = GetSelectedValue(cboCredentials3)
            Catch ex As Exception
                _pcPosReq.ReqCredential(2) = ""
            End Try

            Try
                _pcPosReq.ReqDt(0) = GetSelectedValue(cboEdRequired1)
            Catch ex As Exception
                _pcPosReq.ReqDt(0) = ""
            End Try


            Try
                _pcPosReq.ReqDt(1) = GetSelectedValue(cboEdRequired2)
            Catch ex As Exception
                _pcPosReq.ReqDt(1) = ""
            End Try

            Try
                _pcPosReq.ReqDt(2) = GetSelectedValue(cboEdRequired3)
            Catch ex As Exception
                _pcPosReq.ReqDt(2) = ""
            End Try

            Try
                _pcPosReq.ReqDegree(0) = GetSelectedValue(cboEdDegree1)
            Catch ex As Exception
                _pcPosReq.ReqDegree(0) = ""
            End Try

            Try
                _pcPosReq.ReqDegree(1) = GetSelectedValue(cboEdDegree2)
            Catch ex As Exception
                _pcPosReq.ReqDegree(1) = ""
            End Try

            Try
                _pcPosReq.ReqDegree(2) = GetSelectedValue(cboEdDegree3)
            Catch ex As Exception
                _pcPosReq.ReqDegree(2) = ""
            End Try

            Try
                ' Program slots store 0 when no program can be read.
                _pcPosReq.ReqProgGrad(0) = GetSelectedValueInt(cboEdProgram1)
            Catch ex As Exception
                _pcPosReq.ReqProgGrad(0) = 0
            End Try

            Try
                _pcPosReq.ReqProgGrad(1) = GetSelectedValueInt(cboEdProgram2)
            Catch ex As Exception
                _pcPosReq.ReqProgGrad(1) = 0
            End Try

            Try
                _pcPosReq.ReqProgGrad(2) = GetSelectedValueInt(cboEdProgram3)
            Catch ex As Exception
                _pcPosReq.ReqProgGrad(2) = 0
            End Try

            'Handle Subject1 List
            Dim Subjects As Integer
            Dim ReqSubr As String
            Subjects = 0
            Try
                Subjects = GetSelectedValueInt(cboSubject1)
            Catch ex As Exception

            End Try

            ReqSubr = ""
            Try
                ReqSubr = GetSelectedValue(cboSubRequired1)
            Catch ex As Exception

            End Try

            ' As in edit mode, a subject's required flag is kept only with a non-zero subject id;
            ' otherwise both the flag and the subject are cleared.
            If Subjects <> 0 Then
                _pcPosReq.ReqSu(0) = ReqSubr
                _pcPosReq.ReqSubject(0) = Subjects
            Else
                _pcPosReq.ReqSu(0) = ""
                _pcPosReq.ReqSubject(0) = 0
            End If

            'Handle Subject2 List
            Dim Subject2 As Integer
            Dim ReqSubr2 As String
            Subject2 = 0
            Try
                Subject2 = GetSelectedValueInt(cboSubject2)
            Catch ex As Exception

            End Try
            ReqSubr2 = ""
            Try
                ReqSubr2 = GetSelectedValue(cboSubRequired2)
            Catch ex As Exception

            End Try

            ' Subjects 2 to 6 repeat the pairing at indexes 1 to 5.
            If Subject2 <> 0 Then
                _pcPosReq.ReqSu(1) = ReqSubr2
                _pcPosReq.ReqSubject(1) = Subject2
            Else
                _pcPosReq.ReqSu(1) = ""
                _pcPosReq.ReqSubject(1) = 0
            End If


            'Handle Subject3 List
            Dim Subject3 As Integer
            Dim ReqSubr3 As String
            Subject3 = 0
            Try
                Subject3 = GetSelectedValueInt(cboSubject3)
            Catch ex As Exception

            End Try
            ReqSubr3 = ""
            Try
                ReqSubr3 = GetSelectedValue(cboSubRequired3)
            Catch ex As Exception

            End Try

            If Subject3 <> 0 Then
                _pcPosReq.ReqSu(2) = ReqSubr3
                _pcPosReq.ReqSubject(2) = Subject3
            Else
                _pcPosReq.ReqSu(2) = ""
                _pcPosReq.ReqSubject(2) = 0
            End If


            'Handle Subject4 List
            Dim Subject4 As Integer
            Dim ReqSubr4 As String
            Subject4 = 0
            Try
                Subject4 = GetSelectedValueInt(cboSubject4)
            Catch ex As Exception

            End Try
            ReqSubr4 = ""
            Try
                ReqSubr4 = GetSelectedValue(cboSubRequired4)
            Catch ex As Exception

            End Try

            If Subject4 <> 0 Then
                _pcPosReq.ReqSu(3) = ReqSubr4
                _pcPosReq.ReqSubject(3) = Subject4
            Else
                _pcPosReq.ReqSu(3) = ""
                _pcPosReq.ReqSubject(3) = 0
            End If


            'Handle Subject5 List
            Dim Subject5 As Integer
            Dim ReqSubr5 As String
            Subject5 = 0
            Try
                Subject5 = GetSelectedValueInt(cboSubject5)
            Catch ex As Exception

            End Try
            ReqSubr5 = ""
            Try
                ReqSubr5 = GetSelectedValue(cboSubRequired5)
            Catch ex As Exception

            End Try

            If Subject5 <> 0 Then
                _pcPosReq.ReqSu(4) = ReqSubr5
                _pcPosReq.ReqSubject(4) = Subject5
            Else
                _pcPosReq.ReqSu(4) = ""
                _pcPosReq.ReqSubject(4) = 0
            End If


            'Handle Subject6 List
            Dim Subject6 As Integer
            Dim ReqSubr6 As String
            Subject6 = 0
            Try
                Subject6 = GetSelectedValueInt(cboSubject6)
            Catch ex As Exception

            End Try
            ReqSubr6 = ""
            Try
                ReqSubr6 = GetSelectedValue(cboSubRequired6)
            Catch ex As Exception

            End Try

            If Subject6 <> 0 Then
                _pcPosReq.ReqSu(5) = ReqSubr6
                _pcPosReq.ReqSubject(5) = Subject6
            Else
                _pcPosReq.ReqSu(5) = ""
                _pcPosReq.ReqSubject(5) = 0
            End If

            Try
                ' Skill flags and skill codes are filled independently of each other.
                _pcPosReq.ReqSk(0) = GetSelectedValue(cboSkRequired1)
            Catch ex As Exception
                _pcPosReq.ReqSk(0) = ""
            End Try

            Try
                _pcPosReq.ReqSk(1) = GetSelectedValue(cboSkRequired2)
            Catch ex As Exception
                _pcPosReq.ReqSk(1) = ""
            End Try

            Try
                _pcPosReq.ReqSk(2) = GetSelectedValue(cboSkRequired3)
            Catch ex As Exception
                _pcPosReq.ReqSk(2) = ""
            End Try

            Try
                _pcPosReq.ReqSkill(0) = GetSelectedValue(cboSkills1)
            Catch ex As Exception
                _pcPosReq.ReqSkill(0) = ""
            End Try

            Try
                _pcPosReq.ReqSkill(1) = GetSelectedValue(cboSkills2)
            Catch ex As Exception
                _pcPosReq.ReqSkill(1) = ""
            End Try

            Try
                _pcPosReq.ReqSkill(2) = GetSelectedValue(cboSkills3)
            Catch ex As Exception
                _pcPosReq.ReqSkill(2) = ""
            End Try

            'Handle Test1
            Dim Test1 As String
            Dim Test1Req As String
            Dim Score1 As Integer
            Test1 = ""
            Try
                Test1 = GetSelectedValue(cboTest1)
            Catch ex As Exception

            End Try

            Test1Req = ""
            Try
                Test1Req = GetSelectedValue(cboTestRequired1)
            Catch ex As Exception

            End Try


            Score1 = 0
            Try
                ' A non-integer score such as "90.5" becomes 0.
                Integer.TryParse(txtTest1.Text, Score1)
            Catch ex As Exception

            End Try

            ' The test code decides the slot: a blank code clears the flag, the code and the score
            ' together.
            If Test1.Trim = "" Then
                _pcPosReq.ReqTs(0) = ""
                _pcPosReq.ReqTest(0) = ""
                _pcPosReq.ReqTestScore(0) = 0
            Else
                _pcPosReq.ReqTs(0) = Test1Req
                _pcPosReq.ReqTest(0) = Test1
                _pcPosReq.ReqTestScore(0) = Score1
            End If

            'Handle Test2
            Dim Test2 As String
            Test2 = ""
            Dim Test2Req As String
            Dim Score2 As Integer
            Try
                Test2 = GetSelectedValue(cboTest2)
            Catch ex As Exception

            End Try
            Test2Req = ""
            Try
                Test2Req = GetSelectedValue(cboTestRequired2)
            Catch ex As Exception

            End Try
            Score2 = 0
            Try
                Integer.TryParse(txtTest2.Text, Score2)
            Catch ex As Exception

            End Try

            ' Tests 2 to 6 follow the same rule at indexes 1 to 5.
            If Test2.Trim = "" Then
                _pcPosReq.ReqTs(1) = ""
                _pcPosReq.ReqTest(1) = ""
                _pcPosReq.ReqTestScore(1) = 0
            Else
                _pcPosReq.ReqTs(1) = Test2Req
                _pcPosReq.ReqTest(1) = Test2
                _pcPosReq.ReqTestScore(1) = Score2
            End If

            'Handle Test3
            Dim Test3 As String
            Test3 = ""
            Dim Test3Req As String
            Dim Score3 As Integer
            Try
                Test3 = GetSelectedValue(cboTest3)
            Catch ex As Exception

            End Try
            Test3Req = ""
            Try
                Test3Req = GetSelectedValue(cboTestRequired3)
            Catch ex As Exception

            End Try
            Score3 = 0
            Try
                Integer.TryParse(txtTest3.Text, Score3)
            Catch ex As Exception

            End Try
            If Test3.Trim = "" Then
                _pcPosReq.ReqTs(2) = ""
                _pcPosReq.ReqTest(2) = ""
                _pcPosReq.ReqTestScore(2) = 0
            Else
                _pcPosReq.ReqTs(2) = Test3Req
                _pcPosReq.ReqTest(2) = Test3
                _pcPosReq.ReqTestScore(2) = Score3
            End If

            'Handle Test4
            Dim Test4 As String
            Test4 = ""
            Dim Test4Req As String
            Dim Score4 As Integer
            Try
                Test4 = GetSelectedValue(cboTest4)
            Catch ex As Exception

            End Try
            Test4Req = ""
            Try
                Test4Req = GetSelectedValue(cboTestRequired4)
            Catch ex As Exception

            End Try
            Score4 = 0
            Try
                Integer.TryParse(txtTest4.Text, Score4)
            Catch ex As Exception

            End Try
            If Test4.Trim = "" Then
                _pcPosReq.ReqTs(3) = ""
                _pcPosReq.ReqTest(3) = ""
                _pcPosReq.ReqTestScore(3) = 0
            Else
                _pcPosReq.ReqTs(3) = Test4Req
                _pcPosReq.ReqTest(3) = Test4
                _pcPosReq.ReqTestScore(3) = Score4
            End If

            'Handle Test5
            Dim Test5 As String
            Test5 = ""
            Dim Test5Req As String
            Dim Score5 As Integer
            Try
                Test5 = GetSelectedValue(cboTest5)
            Catch ex As Exception

            End Try
            Test5Req = ""
            Try
                Test5Req = GetSelectedValue(cboTestRequired5)
            Catch ex As Exception

            End Try
            Score5 = 0
            Try
                Integer.TryParse(txtTest5.Text, Score5)
            Catch ex As Exception

            End Try
            If Test5.Trim = "" Then
                _pcPosReq.ReqTs(4) = ""
                _pcPosReq.ReqTest(4) = ""
                _pcPosReq.ReqTestScore(4) = 0
            Else
                _pcPosReq.ReqTs(4) = Test5Req
                _pcPosReq.ReqTest(4) = Test5
                _pcPosReq.ReqTestScore(4) = Score5
            End If

            'Handle Test6
            Dim Test6 As String
            Test6 = ""
            Dim Test6Req As String
            Dim Score6 As Integer
            Try
                Test6 = GetSelectedValue(cboTest6)
            Catch ex As Exception

            End Try
            Test6Req = ""
            Try
                Test6Req = GetSelectedValue(cboTestRequired6)
            Catch ex As Exception

            End Try
            Score6 = 0
            Try
                Integer.TryParse(txtTest6.Text, Score6)
            Catch ex As Exception

            End Try
            If Test6.Trim = "" Then
                _pcPosReq.ReqTs(5) = ""
                _pcPosReq.ReqTest(5) = ""
                _pcPosReq.ReqTestScore(5) = 0
            Else
                _pcPosReq.ReqTs(5) = Test6Req
                _pcPosReq.ReqTest(5) = Test6
                _pcPosReq.ReqTestScore(5) = Score6
            End If

            'Handle Experience
            Try
                ' Experience-required flags are kept even when the matching experience code is
                ' blank.
                _pcPosReq.ReqEx(0) = GetSelectedValue(cboExpRequired1)
            Catch ex As Exception
                _pcPosReq.ReqEx(0) = ""
            End Try

            Try
                _pcPosReq.ReqEx(1) = GetSelectedValue(cboExpRequired2)
            Catch ex As Exception
                _pcPosReq.ReqEx(1) = ""
            End Try

            Try
                _pcPosReq.ReqEx(2) = GetSelectedValue(cboExpRequired3)
            Catch ex As Exception
                _pcPosReq.ReqEx(2) = ""
            End Try


            'Handle Experience1
            Dim Exp1 As String
            Exp1 = ""
            Try
                Exp1 = GetSelectedValue(cboExperience1)
            Catch ex As Exception

            End Try
            Dim Expy1 As Integer
            Expy1 = 0
            Try
                Integer.TryParse(txtYears1.Text, Expy1)
            Catch ex As Exception

            End Try

            ' Years of experience are kept only together with a non-blank experience code.
            If Exp1.Trim = "" Then
                _pcPosReq.ReqExperience(0) = ""
                _pcPosReq.ReqExpYears(0) = 0
            Else
                _pcPosReq.ReqExperience(0) = Exp1
                _pcPosReq.ReqExpYears(0) = Expy1
            End If

            'Handle Experience2
            Dim Exp2 As String
            Exp2 = ""
            Try
                Exp2 = GetSelectedValue(cboExperience2)
            Catch ex As Exception

            End Try

            Dim Expy2 As Integer
            Expy2 = 0
            Try
                Integer.TryParse(txtYears2.Text, Expy2)
            Catch ex As Exception

            End Try

            If Exp2.Trim = "" Then
                _pcPosReq.ReqExperience(1) = ""
                _pcPosReq.ReqExpYears(1) = 0
            Else
                _pcPosReq.ReqExperience(1) = Exp2
                _pcPosReq.ReqExpYears(1) = Expy2
            End If

            'Handle Experience3
            Dim Exp3 As String
            Exp3 = ""
            Try
                Exp3 = GetSelectedValue(cboExperience3)
            Catch ex As Exception

            End Try

            Dim Expy3 As Integer
            Expy3 = 0
            Try
                Integer.TryParse(txtYears3.Text, Expy3)
            Catch ex As Exception

            End Try

            If Exp3.Trim = "" Then
                _pcPosReq.ReqExperience(2) = ""
                _pcPosReq.ReqExpYears(2) = 0
            Else
                _pcPosReq.ReqExperience(2) = Exp3
                _pcPosReq.ReqExpYears(2) = Expy3
            End If
            ' The finished requirements are stored before the position is added.
            _RequiredRecord = _pcPosReq

            ' The account control is set up the same way as in edit mode, before the grid scan.
            SetUpAccountLookup(internalAcctControl, False)

            Dim tArr() As TELTANORSystem.Databases.PERPAY.D_POSITION_ACCT = Nothing


            Dim countX As Integer
            Dim count As Integer
            countX = 0
            ' Starting at -1 makes the first kept row index 0 of tArr.
            count = -1

            ' The same 24 grid rows, 0 through 23, are scanned.
            For countX = 0 To 23


                Dim acctClass As String
                acctClass = ""
                Try
                    acctClass = CStr(grdMain.Rows(countX).Cells(CAccount).Value)
                Catch ex As Exception
                End Try

                If IsNothing(acctClass) Then Continue For

                internalAcctControl.Text = acctClass
                ' A row is kept only when its account's ClipText is not empty.
                If internalAcctControl.ClipText = "" Then Continue For

                count = count + 1
                ' One element is added per kept row, so skipped rows leave no gaps in tArr.
                ReDim Preserve tArr(count)
                ' Account keys come from the new position, so they match whatever code the add
                ' will use.
                tArr(count).Dist = _PositionRecord.RefDi
                tArr(count).Year = _PositionRecord.RefYear
                tArr(count).Code = _PositionRecord.Code
                tArr(count).Acctclass = internalAcctControl.ClipText

                Dim Zdate As String
                Zdate = ""
                Try
                    Zdate = FormatTELTANORDate(grdMain.GetCellValue(CEnd, countX))
                Catch ex As Exception
                    Exit Try
                End Try

                ' Non-date or zero-date end values are stored as ZERO_DATE.
                If Not IsDate(Zdate) OrElse isZeroDate(Zdate) = True Then
                    tArr(count).DateEnd = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
                Else
                    tArr(count).DateEnd = CDate(Zdate)
                End If

                Dim sZdate As String
                sZdate = ""
                Try
                    sZdate = FormatTELTANORDate(grdMain.GetCellValue(CStart, countX))
                Catch ex As Exception
                    Exit Try
                End Try

                ' The same ZERO_DATE substitution applies to the start date.
                If Not IsDate(sZdate) OrElse isZeroDate(sZdate) = True Then
                    tArr(count).DateStart = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
                Else
                    tArr(count).DateStart = CDate(sZdate)
                End If

                Dim nPercent As String

                nPercent = ""
                Try
                    nPercent = Trim(CStr(grdMain.GetCellValue(CPercent, countX)))
                Catch ex As Exception
                End Try

                ' A blank percent stores 0; any other text is converted with CDbl.
                If nPercent = "" Then
                    tArr(count).Percent = 0
                Else
                    tArr(count).Percent = CDbl(nPercent)
                End If



                Dim WkLocFlag As String
                WkLocFlag = Nothing
                Try
                    WkLocFlag = CStr(grdMain.GetCellValue(CXColumn, countX))
                Catch ex As Exception
                End Try

                ' A missing location flag is stored as a single blank.
                If IsNothing(WkLocFlag) Then
                    tArr(count).WkLocFlag = " "
                Else
                    tArr(count).WkLocFlag = WkLocFlag
                End If
                '------------------------------------------------------------
            Next


            'Should always have default account
            _AccountRecord = tArr

            ' The position is added before any account. If AddPositionRecord reports failure, Save
            ' exits with nothing further written and _booRecordUpdated False.
            AddPositionRecord()
            If _booPositionRecordUpdated = False Then
                _booRecordUpdated = False
                Exit Function
            End If

            'If no accounts ignore save
            If (IsNothing(_AccountRecord)) = True Then
                'skip record update
            Else
                ' This is reached only when at least one grid row held an account. A new position
                ' with no accounts skips AddAccountRecord and still counts as saved.
                AddAccountRecord()
                If _booAccountRecordUpdated = False Then
                    _booRecordUpdated = False
                    Exit Function
                End If
            End If

            ' The add succeeded, so the form is marked not dirty and the final block runs.
            _booRecordUpdated = True
            Me.Dirty = False
        End If


        ' The final block runs for both modes, but only after the writes that were attempted have
        ' all reported success.
        If _booRecordUpdated = True Then
            ' Allocation records are saved only when the socket proxy's ServerDataType is "QDBI";
            ' other server types skip this step.
            If _MySocketProxy.ServerDataType = "QDBI" Then
                SavePosAllocationRecords()
            End If
            Dim position As String
            ' The code is passed with a width of 6 and '0' as fill character. The resulting string
            ' is used both in the message text and to locate the row in the main grid.
            position = TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_PositionRecord.Code.ToString, 6, "0"c, False)
            Dim outstr As String
            outstr = ""
            ' The message wording depends on the mode: "Added" for a new position and "Saved" for
            ' an edit.
            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_REQUEST Then
                outstr = "Position " & position & " Added"
                Try
                    If modGlobal._Positions IsNot Nothing Then
                        ' The shared _Positions array grows by one and the new record goes at the
                        ' end. A three-element array is redimensioned to upper bound 3, giving
                        ' four elements, and the record lands at index 3. When the array is
                        ' Nothing it is created with one element.
                        ReDim Preserve modGlobal._Positions(modGlobal._Positions.Length)
                        modGlobal._Positions(modGlobal._Positions.Length - 1) = _PositionRecord
                    Else
                        ReDim modGlobal._Positions(0)
                        modGlobal._Positions(modGlobal._Positions.Length - 1) = _PositionRecord
                    End If
                Catch ex As Exception
                End Try
            ElseIf Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.EDIT_REQUEST Then
                outstr = "Position " & position & " Saved"
            End If

            ' The same text goes to this form's message area, a message box and the main form's
            ' status.
            DisplayMessage(outstr)

            ' MessageBox.Show is modal, so the main grid is reloaded only after the user dismisses
            ' the message.
            Windows.Forms.MessageBox.Show(outstr, "Save", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
            ' The grid is reloaded before GoToRowForCode, so the lookup by code runs against
            ' refreshed rows that include a newly added position.
            _mainForm.ReloadGrid()
            _mainForm.GoToRowForCode(position, 1)
            _mainForm.DisplayStatus(outstr)

            ' Returns this form to the front after the main form has been refreshed and
            ' repositioned.
            Me.BringToFront()
        End If

        ' Nothing is returned even after a successful save; _booRecordUpdated carries the outcome.
        Save = Nothing
    End Function

End Class
