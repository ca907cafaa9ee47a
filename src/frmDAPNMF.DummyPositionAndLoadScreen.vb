' Copies the current position record into the position maintenance form, and can first swap in a
' filled-in placeholder record for debugging. LoadScreen clears the form and keeps _LoadingScreen
' True while it copies fields of _PositionRecord into text boxes, date pickers, combos and the
' placement control. Whenever a stored code matches no combo item, it passes the value to
' AddNotOnFileToCombo. It also re-runs the job code selection handler so the job code's default
' category can be checked against the stored one. It then builds an approval grid from the
' approver count and names for the current two-digit year, or drops the approval tab when there
' are no approvers.
Imports System.IO
Imports QSSSystem
Imports QSSSystem.GUI.Controls
Imports QSSSystem.GUI.Controls.GridColumnControl
Imports QSSSystem.Common
Imports QSSSystem.Databases.PERPAY
Partial Public Class frmDAPNMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Private variables"




#End Region
#Region "DEBUGGING ONLY CODE"
    ''' <summary>
    ''' Fills the two placeholder records with fixed values: Now for dates, 7 or "7"/"7777" for
    ''' numbers and codes, and "b" for flags and text, with arrays sized as LoadScreen and the form
    ''' expect.
    ''' </summary>
    Private Sub SetupDummyPosition()
        _dummyPositionRecord = New D_PC_POSITION("")
        With _dummyPositionRecord
            .ApplCloseDate = Now
            .ApplOpenDate = Now
            .AuditDate = Now
            .AuditId = "ME"
            .AuditTime = 7
            .BenMaskX1 = {"b", "b", "b", "b", "b", "b", "b", "b", "b", "b", "b", "b", "b", "b", "b", "b", "b", "b", "b", "b", "b", "b", "b", "b", "b", "b", "b", "b", "b", "b", "b", "b"}
            .BoardDate = Now
            .Bonus = 7
            ' Five entries are needed because LoadScreen reads BonusCode(0) through BonusCode(4)
            ' for the five bonus combos; a shorter array would throw an index error there.
            .BonusCode = {"b", "b", "b", "b", "b"}
            .BonusPct = 7
            .BudgetBenefits = 7
            .BudgetPay = 7
            .CalcFlag = "b"
            .Code = 7
            .CodeFm = 7
            .ContractType = "b"
            .DaysWeek = "7"
            .DaysYear = 7
            .JobSharingRule = "b"
            .Dist = 7
            .EndDate = Now
            .ExperienceType = "b"
            .FteMultiplier = 7
            .HoursDay = 7
            .JobCat = 7
            .JobCode = 7
            .JobFte = 7
            .Location = 7
            .MonthsYear = 7
            .Name = "b"
            .NameAbbr = "b"
            .OpenProjFlag = "b"
            .Notice = "b"
            .PayRate = 7
            .PayType = "b"
            .PerDiem = 7
            .PositionStatus = "b"
            .RefDi = "7"
            .RefDiFm = "7"
            .RefYear = "7777"
            .RefYearFm = "7777"
            .Rfu = "b"
            .Rfu2 = "b"
            .Rfu3 = "b"
            .RolloverStatus = "b"
            .SchedDi = "7"
            .SchedNo = "7777"
            .SchedRange = "7"
            .SchedStep = "7"
            .SchedYr = "7777"
            .SeniorityClass = "b"
            .Shift = "7"
            .SplitFlag = "b"
            .StartDate = Now
            .SupDiNo = "7"
            .SupPos = 7
            .UsePosForBens = "b"
            .WorkCalendar = 7
            .Year = 7777
        End With
        ' Requirement arrays hold three entries each, except the subject and test groups, which
        ' hold six.
        _dummyRequiredRecord = New D_PC_POS_REQ("")
        With _dummyRequiredRecord
            .ReqCr = {"b", "b", "b"}
            .ReqCredential = {"b", "b", "b"}
            .ReqDegree = {"b", "b", "b"}
            .ReqDt = {"b", "b", "b"}
            .ReqEx = {"b", "b", "b"}
            .ReqExperience = {"b", "b", "b"}
            .ReqExpYears = {7, 7, 7}
            .ReqPg = {"b", "b", "b"}
            .ReqProgGrad = {7, 7, 7}
            .ReqRf = "b"
            .ReqRfu = "b"
            .ReqSk = {"b", "b", "b"}
            .ReqSkill = {"b", "b", "b"}
            .ReqSu = {"b", "b", "b", "b", "b", "b"}
            .ReqSubject = {7, 7, 7, 7, 7, 7}
            .ReqTest = {"b", "b", "b", "b", "b", "b"}
            .ReqTestScore = {7, 7, 7, 7, 7, 7}
            .ReqTs = {"b", "b", "b", "b", "b", "b"}
        End With
    End Sub

#End Region


    ''' <summary>
    ''' Passing True replaces _PositionRecord and _RequiredRecord with the placeholders before
    ''' loading; otherwise both must already be set by the caller.
    ''' </summary>
    Private Sub LoadScreen(Optional ByVal LoadTheDummyForDEBUG As Boolean = False)
        If LoadTheDummyForDEBUG Then
            SetupDummyPosition()
            _PositionRecord = _dummyPositionRecord
            _RequiredRecord = _dummyRequiredRecord
        End If
        ' ClearScreen runs before _LoadingScreen is raised, so the flag covers only the copying of
        ' record values into controls.
        ClearScreen()
        _LoadingScreen = True
        With _PositionRecord
            ' Numeric codes are zero-padded to match the combo keys: a Code of 7 shows as
            ' "000007". Job codes use six digits; category, location and work calendar use four,
            ' so 7 becomes "0007".
            Me.txtPosition.Text = .Code.ToString().PadLeft(6, "0")
            Me.txtName.Text = .Name
            Me.txtAbbr.Text = .NameAbbr
            Me.cboJobCode.SelectedValue = .JobCode.ToString().PadLeft(6, "0")
            ' An unmatched key leaves SelectedValue as Nothing, which is the signal to pass the
            ' padded value and its label to AddNotOnFileToCombo.
            If Me.cboJobCode.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboJobCode, _JobCodeDataSet, .JobCode.ToString().PadLeft(6, "0"), "**Not on file**", New String() {"", "", ""})
            'NOTE: If you add this field to diffrent data entry screen .. please review the following segment 
            Dim sDefaultCategory As String = ""
            ' The handler is called directly, with Nothing for sender and args, so that whatever
            ' it puts in cboCategory for this job code can be captured before the stored category
            ' overwrites it.
            cboJobCode_SelectionChangeCommitted(Nothing, Nothing)
            ' If the handler left no selection, ToString on Nothing throws, the error is swallowed
            ' and sDefaultCategory stays "", which suppresses the warning below.
            Try
                sDefaultCategory = Me.cboCategory.SelectedValue.ToString()
            Catch ex As Exception

            End Try
            Me.cboCategory.SelectedValue = .JobCat.ToString().PadLeft(4, "0")
            Try
                ' Warns only when a default exists and differs after trimming. For example, a
                ' default of "0012" against a stored JobCat of 7 ("0007") shows the message. If
                ' the stored category matches no item, ToString throws and no warning appears.
                If sDefaultCategory.Trim <> "" Then
                    If sDefaultCategory.Trim <> Me.cboCategory.SelectedValue.ToString.Trim Then
                        MsgBox("Warning: The Job Code default value for the Job Catgeory (" & sDefaultCategory & ") " &
                               "is not the same as what is in the record (" & Me.cboCategory.SelectedValue.ToString &
                               ") for this position.")
                    End If
                End If
            Catch ex As Exception

            End Try
            ' Unlike the combo keys, the supervisor position is passed unpadded.
            Me.UcD_PC_Position1.PositionNumber = .SupPos.ToString()
            Me.txtComment.Text = .Comment
            SetDateControl(Me.dtpBoardApprDate, .BoardDate)
            SetDateControl(Me.dtpPosStart, .StartDate)
            SetDateControl(Me.dtpPosEnd, .EndDate)
            SetDateControl(Me.dtpAppOpen, .ApplOpenDate)
            SetDateControl(Me.dtpAppClose, .ApplCloseDate)
            Me.cboStatus.SelectedValue = .PositionStatus
            Me.cboRollover.SelectedValue = .RolloverStatus
            If Me.cboRollover.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboRollover, _RolloverDataSet, .RolloverStatus, _IV, Nothing)
            Me.cboLocation.SelectedValue = .Location.ToString.PadLeft(4, "0")
            If Me.cboLocation.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboLocation, _LocationDataSet, .Location.ToString().PadLeft(4, "0"), "**Not on file**", Nothing)
            Me.cboWorkCalendar.SelectedValue = .WorkCalendar.ToString.PadLeft(4, "0")
            If Me.cboWorkCalendar.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboWorkCalendar, _WorkCalendarDataSet, .WorkCalendar.ToString.PadLeft(4, "0"), "**Not on file**", New String() {"0", "0", "0"})
            ' Masked boxes are filled through ClipText, the unformatted value.
            Me.txtMonthYear.ClipText = .MonthsYear.ToString
            Me.txtDaysYear.ClipText = .DaysYear.ToString
            Me.txtHoursDay.ClipText = .HoursDay.ToString
            Me.txtDaysWeek.ClipText = .DaysWeek
            Me.txtWorkShift.Text = .Shift
            Me.txtMaxOverlap.Text = .MaxOverlapDays.ToString()
            Me.txtFTE.ClipText = .JobFte.ToString
            Try
                ' A stored multiplier of exactly 202.0202, or a read that throws, is set to 0 on
                ' the record itself, not only on screen.
                If .FteMultiplier = 202.0202 Then .FteMultiplier = 0
            Catch ex As Exception
                .FteMultiplier = 0
            End Try
            ' The same multiplier appears on the main tab and the employee list tab.
            Me.txtFTEMultiplier.ClipText = .FteMultiplier.ToString()
            Me.txtEmpListFTEMult.ClipText = .FteMultiplier.ToString
            ' Only "Y" after trimming counts as enabled; blank or any other value shows "No".
            If .Rfu2.Trim = "Y" Then
                Me.chkMultiplierEnabled.Checked = True
                Me.lblEmpListMultiEnabled.Text = "FTE Multiplier Enabled: Yes"
            Else
                Me.chkMultiplierEnabled.Checked = False
                Me.lblEmpListMultiEnabled.Text = "FTE Multiplier Enabled: No"
            End If
            ' JobFte is shown both in txtFTE and here.
            Me.qmbJobFTE.ClipText = .JobFte.ToString
            Me.Placement1.SalarySchedule = .SchedNo
            Me.Placement1.Range = .SchedRange
            Me.Placement1.Step = .SchedStep
            Me.cboCalculateFlag.SelectedValue = .CalcFlag
            If Me.cboCalculateFlag.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboCalculateFlag, _CalcFlagDataSet, .CalcFlag, _IV, Nothing)
            ' Each of the three salary-schedule fields has its own Try, so a failure on one still
            ' lets the others load. SSFteFactor is compared to "Y" without trimming, unlike Rfu2.
            Try
                Me.txtMPayRate.ClipText = .SSAmount
            Catch ex As Exception
            End Try
            Try
                Me.cmbMPayType.SelectedValue = .SSType
            Catch ex As Exception
            End Try
            Try
                If .SSFteFactor = "Y" Then
                    Me.chkFTEF.Checked = True
                Else
                    Me.chkFTEF.Checked = False
                End If
            Catch ex As Exception
            End Try
            Me.txtProjectionAmt.ClipText = .BudgetPay.ToString
            Me.cboPosBenefits.SelectedValue = .UsePosForBens
            If Me.cboPosBenefits.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboPosBenefits, _PosBenefitsDataSet, .UsePosForBens, _IV, Nothing)
            ' OpenProjFlag is the only field checked for Nothing; when it is Nothing, cboProjOpen
            ' keeps whatever ClearScreen left.
            If Not .OpenProjFlag Is Nothing Then
                Me.cboProjOpen.SelectedValue = .OpenProjFlag
                If Me.cboProjOpen.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboProjOpen, _ProjectedOpenDataSet, .OpenProjFlag, _IV, Nothing)
            End If
            Me.cboJobSharing.SelectedValue = .JobSharingRule
            If Me.cboJobSharing.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboJobSharing, _JobSharingDataSet, .JobSharingRule, _IV, Nothing)
            Me.cboContractType.SelectedValue = .ContractType
            If Me.cboContractType.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboContractType, _ContractTypeDataSet, .ContractType, "**Not on file**", Nothing)
            Me.cboExperience.SelectedValue = .ExperienceType
            If Me.cboExperience.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboExperience, _ExperienceDataSet, .ExperienceType, "**Not on file**", Nothing)
            Me.cboSeniority.SelectedValue = .SeniorityClass
            If Me.cboSeniority.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboSeniority, _SeniorityDataSet, .SeniorityClass, "**Not on file**", Nothing)
            ' Each bonus slot has its own combo and data set, so an unmatched code is handed to
            ' AddNotOnFileToCombo with only that slot's data set.
            Me.cboBonus1.SelectedValue = .BonusCode(0)
            If Me.cboBonus1.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboBonus1, _BonusCodeDataSet, .BonusCode(0), "**Not on file**", Nothing)
            Me.cboBonus2.SelectedValue = .BonusCode(1)
            If Me.cboBonus2.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboBonus2, _BonusCode2DataSet, .BonusCode(1), "**Not on file**", Nothing)
            Me.cboBonus3.SelectedValue = .BonusCode(2)
            If Me.cboBonus3.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboBonus3, _BonusCode3DataSet, .BonusCode(2), "**Not on file**", Nothing)
            Me.cboBonus4.SelectedValue = .BonusCode(3)
            If Me.cboBonus4.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboBonus4, _BonusCode4DataSet, .BonusCode(3), "**Not on file**", Nothing)
            Me.cboBonus5.SelectedValue = .BonusCode(4)
            If Me.cboBonus5.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboBonus5, _BonusCode5DataSet, .BonusCode(4), "**Not on file**", Nothing)

            Try
                ' With zero approvers for the current year, the approval tab is taken off the tab
                ' control. Nothing shown here puts it back on a later load.
                If UserSecurityManager.USERSEC_PCEAD.NumberOfApprovers(CurrentYear2Digits) = 0 Then
                    Me.TabAddresses.TabPages.Remove(tabApproval)
                Else
                    Dim trans As New DataTable
                    Dim row As DataRow
                    Dim col As DataColumn

                    Try
                        ' A fresh DataSet is built on every load, replacing any previous approval
                        ' data.
                        _Approval_DataSet = New DataSet
                        _Approval_DataSet.Clear()
                        Try
                            col = New DataColumn
                            col.ColumnName = "gLine"
                            col.DataType = Type.GetType("System.Decimal")
                            trans.Columns.Add(col)
                            col = New DataColumn
                            col.ColumnName = "gApprove"
                            col.DataType = Type.GetType("System.String")
                            trans.Columns.Add(col)
                            col = New DataColumn
                            col.ColumnName = "gName"
                            col.DataType = Type.GetType("System.String")
                            trans.Columns.Add(col)
                            ' This column is used for storing data ... not bound
                            col = New DataColumn
                            col.ColumnName = "gAuditID"
                            col.DataType = Type.GetType("System.String")
                            trans.Columns.Add(col)
                            col = New DataColumn
                            col.ColumnName = "gAuditID"
                            col.DataType = Type.GetType("System.String")
                            trans.Columns.Add(col)
                        Catch ex As Exception
                        End Try
                        ' ix numbers the grid lines from 1, while index runs from 0, so the third
                        ' approver gets gLine 3.
                        Dim ix As Integer = 0
                        Dim names() As UserSecurityManager.USERSEC_PCEAN.NameLayout

                        ' Names come from a separate list, also keyed by the two-digit year, and
                        ' are read by the same index as the approval flags.
                        names = UserSecurityManager.USERSEC_PCEAN.ApprovalNames(CurrentYear2Digits)
                        For index = 0 To UserSecurityManager.USERSEC_PCEAD.NumberOfApprovers(CurrentYear2Digits) - 1
                            row = trans.NewRow()
                            ' If a name is missing for an index, the error is swallowed and the
                            ' row is still added with its line number and flag but no name.
                            Try
                                ix += 1
                                row("gLine") = ix
                                ' Each approver's flag is one character of FlagRfu at its
                                ' position: approver 3 reads the third character. Mid returns ""
                                ' when FlagRfu is shorter than that.
                                row("gApprove") = Mid(_PositionRecord.FlagRfu, index + 1, 1)
                                row("gName") = names(index).Name
                            Catch ex As Exception
                            End Try
                            trans.Rows.Add(row)
                        Next
                        ' AcceptChanges marks the loaded rows as unchanged, so later row states
                        ' reflect only edits made in the grid.
                        trans.AcceptChanges()
                        ' The table has no name, so adding it to the DataSet gives it the default
                        ' name "Table1". The DataMember below depends on that name.
                        _Approval_DataSet.Tables.Add(trans)
                    Catch ex As Exception
                        ' On any failure while building, the binding source gets Nothing and the
                        ' grid shows no approval rows.
                        _Approval_DataSet = Nothing
                    End Try
                    _ApprovalBindingSource.DataSource = _Approval_DataSet
                    _ApprovalBindingSource.DataMember = "Table1"
                    Me.grdApproval.DataSource = _ApprovalBindingSource
                End If
            Catch ex As Exception
            End Try

        End With
        ' The flag is cleared only after every control has been filled, including the approval
        ' grid.
        _LoadingScreen = False
    End Sub

End Class
