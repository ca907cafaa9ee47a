' Makes the form's menu items, toolbar buttons, input controls and grids usable or locked
' according to the current data form mode (load, add or change) and the user's security rights.
' EnableDisableFields first disables or locks everything and then unlocks by mode and right, so
' its result depends only on the current state and not on earlier calls. EnableDisableGrid and
' EnableFunctionsGrid apply the same idea to the account, benefit and job function grids.
' SetFormMode shows the mode on the status strip, settles the dirty state and sets the
' clear-account-line commands. SetFormMode writes to the _SSManager panel that SetUpStatusStrips
' creates, and if that panel is not there yet the write fails silently.
Imports System.ComponentModel
Imports TELTANOR.Data
Imports TELTANORDataObjects
Imports TELTANORSystem
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.modConstantsOnly
Imports TELTANORSystem.TELTANORConstants
Imports TELTANORSystem.TELTANORStrings
Imports TELTANORSystem.TELTANORNetBase
Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class frmDAPNMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region " Windows Form Designer generated code "

#End Region

#Region "Declarations, etc...  "
#Region "Enumerations"

#End Region

#Region "Variables local to this form"
#End Region
#End Region

#Region "Methods"
#Region "Control (other than CRUD) Methods"
#Region "Miscellaneous"
#Region "EnableDisableFields"
    ''' <summary>
    ''' Recomputes the enabled and editable state of the form's commands and data fields from Mode,
    ''' MasterFile's security flags and the _USERSEC_* rights, and it can be called again at any
    ''' time with the same result for the same state.
    ''' </summary>
    Private Sub EnableDisableFields()

        ' While any loading or clearing flag is set, nothing changes and the controls keep their
        ' previous state until a later call made after the flags are cleared.
        If _LoadingPositionData OrElse _FormIsLoading OrElse _LoadingGrdMain OrElse _ClearingScreen OrElse _LoadingScreen Then Exit Sub

        ' An exception anywhere in this block ends the method quietly, so the controls already set
        ' keep their new values and the rest keep their old ones.
        Try
            ' The maximum overlap box is read-only in load mode and is editable in add or change
            ' mode only when the overlap right is enabled.
            If Mode = DATA_FORM_MODE.LoadMode Then
                txtMaxOverlap.Editable = False
            Else
                If _USERSEC_POSOLAP.OverlapEnabled Then
                    txtMaxOverlap.Editable = True
                Else
                    txtMaxOverlap.Editable = False
                End If
            End If
            ' Position list sorting is offered only while browsing, and here the _Mode field is
            ' read directly where the rest of the method uses the Mode property.
            mnuSortPositionList.Enabled = (_Mode = DATA_FORM_MODE.LoadMode)
            'Clear form:
            tsbClearForm.Enabled = False
            ' Each command group is switched off first and then switched on only if its condition
            ' holds, so a stale True from an earlier mode can never survive.
            mnuClearForm.Enabled = False
            If Mode <> DATA_FORM_MODE.LoadMode Then
                tsbClearForm.Enabled = True
                mnuClearForm.Enabled = True
            End If

            'Save and Return:
            mnuSaveAndReturn.Enabled = False
            tsbSaveandReturn.Enabled = False
            'Save and Stay:
            mnuSaveAndStay.Enabled = False
            tsbSaveandStay.Enabled = False
            If Mode <> DATA_FORM_MODE.LoadMode Then
                mnuSaveAndReturn.Enabled = True
                tsbSaveandReturn.Enabled = True
                mnuSaveAndStay.Enabled = True
                tsbSaveandStay.Enabled = True
            End If

            'Delete:
            Dim strPositionNbr As String = Strings.Left(cboSelectPosition.Text, 6)
            ' Delete needs all of the following: the delete right, a loaded MasterFile, neither
            ' the global nor the record security flag equal to "R", load mode, and a position
            ' number that is not blank after trimming.
            mnuDelete.Enabled = False
            tsbDelete.Enabled = False

            ' AndAlso short-circuits, so MasterFile's flags are read only when MasterFile is not
            ' Nothing.
            If (_USERSEC_PP0022.DeleteOK AndAlso (Not MasterFile Is Nothing)) Then
                If MasterFile.GlobalSecurityFlag <> "R" AndAlso MasterFile.SecurityFlag <> "R" AndAlso Mode = DATA_FORM_MODE.LoadMode AndAlso strPositionNbr.Trim <> "" Then
                    mnuDelete.Enabled = True
                    tsbDelete.Enabled = True
                End If
            End If

            'Add and add (no preload):
            mnuAdd.Enabled = False
            ' Both add commands share one rule, which is the delete rule without the position
            ' number check, so adding is possible even when nothing is selected.
            tsbAdd.Enabled = False
            mnuAddNoPreload.Enabled = False
            tsbAddNoPreload.Enabled = False

            If _USERSEC_PP0022.AddOK AndAlso (Not MasterFile Is Nothing) Then
                If MasterFile.GlobalSecurityFlag <> "R" AndAlso MasterFile.SecurityFlag <> "R" AndAlso Mode = DATA_FORM_MODE.LoadMode Then
                    mnuAdd.Enabled = True
                    tsbAdd.Enabled = True
                    mnuAddNoPreload.Enabled = True
                    tsbAddNoPreload.Enabled = True
                End If
            End If

            ' The odometer override commands turn on only in add mode and only for users allowed
            ' to override automatic numbering; in every other case they stay off.
            tsmOverrideOdometer.Enabled = False
            tsbOverrideOdometer.Enabled = False
            If _USERSEC_PP0022.AllowAutoNumOverride Then
                If Mode = DATA_FORM_MODE.AddMode Then
                    tsmOverrideOdometer.Enabled = True
                    tsbOverrideOdometer.Enabled = True
                Else
                    tsmOverrideOdometer.Enabled = False
                    tsbOverrideOdometer.Enabled = False
                End If
            End If

            'Change:
            mnuChange.Enabled = False
            ' Change uses the same right, flag and load-mode test as Add.
            tsbChange.Enabled = False
            If _USERSEC_PP0022.ChangeOK AndAlso Not MasterFile Is Nothing Then
                If MasterFile.GlobalSecurityFlag <> "R" AndAlso MasterFile.SecurityFlag <> "R" AndAlso Mode = DATA_FORM_MODE.LoadMode Then
                    mnuChange.Enabled = True
                    tsbChange.Enabled = True
                End If
            End If

            'Inspect:
            mnuInspect.Enabled = False
            tsbInspect.Enabled = False
            ' Inspect is the reverse of the other commands: it is offered only while adding or
            ' changing, it needs only the inspect right, and it ignores MasterFile's flags.
            If _USERSEC_PP0022.InspectOK AndAlso Mode <> DATA_FORM_MODE.LoadMode Then
                mnuInspect.Enabled = True
                tsbInspect.Enabled = True

            End If

            ' Instaprint is hidden rather than disabled, whatever the mode.
            tsbInstaprint.Visible = False
            mnuInstaprint.Visible = False

            'enable/disable fields here
            cboSelectPosition.Editable = True
            txtPosition.Editable = False
            txtName.Editable = False
            txtAbbr.Editable = False
            cboJobCode.Editable = False
            cboCategory.Editable = False
            UcD_PC_Position1.Editable = False
            txtComment.Editable = False
            dtpBoardApprDate.Editable = False
            dtpPosStart.Editable = False
            dtpPosEnd.Editable = False
            dtpAppOpen.Editable = False
            dtpAppClose.Editable = False
            cboStatus.Editable = False
            cboRollover.Editable = False
            cboLocation.Editable = False
            cboWorkCalendar.Editable = False
            txtMonthYear.Editable = False
            txtDaysYear.Editable = False
            txtHoursDay.Editable = False
            txtDaysWeek.Editable = False
            txtWorkShift.Editable = False
            txtFTE.Editable = False
            txtFTEMultiplier.Editable = False
            chkMultiplierEnabled.Editable = False
            Placement1.Enabled = False
            cboCalculateFlag.Editable = False
            txtMPayRate.Editable = False
            cmbMPayType.Editable = False
            chkFTEF.Editable = False
            txtProjectionAmt.Editable = False
            cboPosBenefits.Editable = False
            cboProjOpen.Editable = False
            cboJobSharing.Editable = False
            cboContractType.Editable = False
            cboExperience.Editable = False
            cboSeniority.Editable = False
            cboBonus1.Editable = False
            cboBonus2.Editable = False
            cboBonus3.Editable = False
            cboBonus4.Editable = False
            cboBonus5.Editable = False
            cboCredReq1.Editable = False
            cboCredReq2.Editable = False
            cboCredReq3.Editable = False
            cboCredentials1.Editable = False
            cboCredentials2.Editable = False
            cboCredentials3.Editable = False
            cboEdRequired1.Editable = False
            cboEdRequired2.Editable = False
            cboEdRequired3.Editable = False
            cboEdDegree1.Editable = False
            cboEdDegree2.Editable = False
            cboEdDegree3.Editable = False
            cboEdProgram1.Editable = False
            cboEdProgram2.Editable = False
            cboEdProgram3.Editable = False
            cboSubRequired1.Editable = False
            cboSubRequired2.Editable = False
            cboSubRequired3.Editable = False
            cboSubRequired4.Editable = False
            cboSubRequired5.Editable = False
            cboSubRequired6.Editable = False
            cboSubject1.Editable = False
            cboSubject2.Editable = False
            cboSubject3.Editable = False
            cboSubject4.Editable = False
            cboSubject5.Editable = False
            cboSubject6.Editable = False
            cboSkRequired1.Editable = False
            cboSkRequired2.Editable = False
            cboSkRequired3.Editable = False
            cboSkills1.Editable = False
            cboSkills2.Editable = False
            cboSkills3.Editable = False
            cboTestRequired1.Editable = False
            cboTestRequired2.Editable = False
            cboTestRequired3.Editable = False
            cboTestRequired4.Editable = False
            cboTestRequired5.Editable = False
            cboTestRequired6.Editable = False
            cboTest1.Editable = False
            cboTest2.Editable = False
            cboTest3.Editable = False
            cboTest4.Editable = False
            cboTest5.Editable = False
            cboTest6.Editable = False
            txtTest1.Editable = False
            txtTest2.Editable = False
            txtTest3.Editable = False
            txtTest4.Editable = False
            txtTest5.Editable = False
            txtTest6.Editable = False
            cboExpRequired1.Editable = False
            cboExpRequired2.Editable = False
            cboExpRequired3.Editable = False
            cboExperience1.Editable = False
            cboExperience2.Editable = False
            cboExperience3.Editable = False
            txtYears1.Editable = False
            txtYears2.Editable = False
            txtYears3.Editable = False
            ' Has its own Try so that a grid without a "Check" column skips only this step and the
            ' field locking above still stands.
            Try
                grdApproval.Columns("Check").ReadOnly = True
            Catch ex As Exception
            End Try
            ' Add mode unlocks every data field and locks the selector, so the user cannot switch
            ' records mid-entry.
            If Mode = DATA_FORM_MODE.AddMode Then
                cboSelectPosition.Editable = False
                ' When the position number comes from the odometer, the field stays locked unless
                ' this user may override it and has turned the override on. For example, with
                ' _UseOdometer True, the field is editable only when _OverrideOdometer is also
                ' True.
                If _USERSEC_PP0022.AllowAutoNumOverride Then
                    'only let them control the position field if they have access and if the allowing is turned on
                    txtPosition.Editable = Not _UseOdometer OrElse _OverrideOdometer

                Else
                    'does not have access to overrideing auto numbering so they can never control the txtPosition field
                    txtPosition.Editable = Not _UseOdometer
                End If
                ' With PositionNameMode "2", name and abbreviation stay locked in add mode as
                ' well.
                If _USERSEC_PP0022.PositionNameMode = "2" Then
                    'disabled if we have preloaded position names
                    txtName.Editable = False
                    txtAbbr.Editable = False
                Else
                    txtName.Editable = True
                    txtAbbr.Editable = True
                End If
                cboJobCode.Editable = True
                UcD_PC_Position1.Editable = True
                txtComment.Editable = True
                dtpBoardApprDate.Editable = True
                dtpPosStart.Editable = True
                dtpPosEnd.Editable = True
                dtpAppOpen.Editable = True
                dtpAppClose.Editable = True
                cboStatus.Editable = True
                cboRollover.Editable = True
                cboLocation.Editable = True
                cboWorkCalendar.Editable = True
                txtMonthYear.Editable = True
                txtDaysYear.Editable = True
                txtHoursDay.Editable = True
                txtDaysWeek.Editable = True
                txtWorkShift.Editable = True
                txtFTE.Editable = True
                txtFTEMultiplier.Editable = True
                chkMultiplierEnabled.Editable = True
                Placement1.Enabled = True
                cboCalculateFlag.Editable = True
                txtMPayRate.Editable = True
                cmbMPayType.Editable = True
                chkFTEF.Editable = True
                txtProjectionAmt.Editable = True
                cboPosBenefits.Editable = True
                cboProjOpen.Editable = True
                cboJobSharing.Editable = True
                cboContractType.Editable = True
                cboExperience.Editable = True
                cboSeniority.Editable = True
                cboBonus1.Editable = True
                cboBonus2.Editable = True
                cboBonus3.Editable = True
                cboBonus4.Editable = True
                cboBonus5.Editable = True
                cboCredReq1.Editable = True
                cboCredReq2.Editable = True
                cboCredReq3.Editable = True
                cboCredentials1.Editable = True
                cboCredentials2.Editable = True
                cboCredentials3.Editable = True
                cboEdRequired1.Editable = True
                cboEdRequired2.Editable = True
                cboEdRequired3.Editable = True
                cboEdDegree1.Editable = True
                cboEdDegree2.Editable = True
                cboEdDegree3.Editable = True
                cboEdProgram1.Editable = True
                cboEdProgram2.Editable = True
                cboEdProgram3.Editable = True
                cboSubRequired1.Editable = True
                cboSubRequired2.Editable = True
                cboSubRequired3.Editable = True
                cboSubRequired4.Editable = True
                cboSubRequired5.Editable = True
                cboSubRequired6.Editable = True
                cboSubject1.Editable = True
                cboSubject2.Editable = True
                cboSubject3.Editable = True
                cboSubject4.Editable = True
                cboSubject5.Editable = True
                cboSubject6.Editable = True
                cboSkRequired1.Editable = True
                cboSkRequired2.Editable = True
                cboSkRequired3.Editable = True
                cboSkills1.Editable = True
                cboSkills2.Editable = True
                cboSkills3.Editable = True
                cboTestRequired1.Editable = True
                cboTestRequired2.Editable = True
                cboTestRequired3.Editable = True
                cboTestRequired4.Editable = True
                cboTestRequired5.Editable = True
                cboTestRequired6.Editable = True
                cboTest1.Editable = True
                cboTest2.Editable = True
                cboTest3.Editable = True
                cboTest4.Editable = True
                cboTest5.Editable = True
                cboTest6.Editable = True
                txtTest1.Editable = True
                txtTest2.Editable = True
                txtTest3.Editable = True
                txtTest4.Editable = True
                txtTest5.Editable = True
                txtTest6.Editable = True
                cboExpRequired1.Editable = True
                cboExpRequired2.Editable = True
                cboExpRequired3.Editable = True
                cboExperience1.Editable = True
                cboExperience2.Editable = True
                cboExperience3.Editable = True
                txtYears1.Editable = True
                txtYears2.Editable = True
                txtYears3.Editable = True
                Try
                    grdApproval.Columns("Check").ReadOnly = False
                Catch ex As Exception
                End Try

            End If
            ' Change mode never unlocks txtPosition, so an existing position number keeps the
            ' read-only state set by the baseline.
            If Mode = DATA_FORM_MODE.ChangeMode Then
                cboSelectPosition.Editable = False
                ' The general position fields and the requirement fields below are unlocked by two
                ' separate rights, so a user may get either group, both or neither.
                If _USERSEC_PP0022.DescriptionOK Then
                    If _USERSEC_PP0022.PositionNameMode = "2" Then
                        'disabled if we have preloaded position names
                        txtName.Editable = False
                        txtAbbr.Editable = False
                    Else
                        txtName.Editable = True
                        txtAbbr.Editable = True
                    End If
                    cboJobCode.Editable = True
                    UcD_PC_Position1.Editable = True
                    txtComment.Editable = True
                    dtpBoardApprDate.Editable = True
                    dtpPosStart.Editable = True
                    dtpPosEnd.Editable = True
                    dtpAppOpen.Editable = True
                    dtpAppClose.Editable = True
                    cboStatus.Editable = True
                    cboRollover.Editable = True
                    cboLocation.Editable = True
                    cboWorkCalendar.Editable = True
                    txtMonthYear.Editable = True
                    txtDaysYear.Editable = True
                    txtHoursDay.Editable = True
                    txtDaysWeek.Editable = True
                    txtWorkShift.Editable = True
                    txtFTE.Editable = True
                    txtFTEMultiplier.Editable = True
                    chkMultiplierEnabled.Editable = True
                    Placement1.Enabled = True
                    cboCalculateFlag.Editable = True
                    txtMPayRate.Editable = True
                    cmbMPayType.Editable = True
                    chkFTEF.Editable = True
                    txtProjectionAmt.Editable = True
                    cboPosBenefits.Editable = True
                    cboProjOpen.Editable = True
                    cboJobSharing.Editable = True
                    cboContractType.Editable = True
                    cboExperience.Editable = True
                    cboSeniority.Editable = True
                    cboBonus1.Editable = True
                    cboBonus2.Editable = True
                    cboBonus3.Editable = True
                    cboBonus4.Editable = True
                    cboBonus5.Editable = True
                End If
                ' Credential, education, subject, skill, test and experience requirement fields
                ' are unlocked only for users with the requirement screen right.
                If _USERSEC_PP0022.RequirementScreenOK Then
                    cboCredReq1.Editable = True
                    cboCredReq2.Editable = True
                    cboCredReq3.Editable = True
                    cboCredentials1.Editable = True
                    cboCredentials2.Editable = True
                    cboCredentials3.Editable = True
                    cboEdRequired1.Editable = True
                    cboEdRequired2.Editable = True
                    cboEdRequired3.Editable = True
                    cboEdDegree1.Editable = True
                    cboEdDegree2.Editable = True
                    cboEdDegree3.Editable = True
                    cboEdProgram1.Editable = True
                    cboEdProgram2.Editable = True
                    cboEdProgram3.Editable = True
                    cboSubRequired1.Editable = True
                    cboSubRequired2.Editable = True
                    cboSubRequired3.Editable = True
                    cboSubRequired4.Editable = True
                    cboSubRequired5.Editable = True
                    cboSubRequired6.Editable = True
                    cboSubject1.Editable = True
                    cboSubject2.Editable = True
                    cboSubject3.Editable = True
                    cboSubject4.Editable = True
                    cboSubject5.Editable = True
                    cboSubject6.Editable = True
                    cboSkRequired1.Editable = True
                    cboSkRequired2.Editable = True
                    cboSkRequired3.Editable = True
                    cboSkills1.Editable = True
                    cboSkills2.Editable = True
                    cboSkills3.Editable = True
                    cboTestRequired1.Editable = True
                    cboTestRequired2.Editable = True
                    cboTestRequired3.Editable = True
                    cboTestRequired4.Editable = True
                    cboTestRequired5.Editable = True
                    cboTestRequired6.Editable = True
                    cboTest1.Editable = True
                    cboTest2.Editable = True
                    cboTest3.Editable = True
                    cboTest4.Editable = True
                    cboTest5.Editable = True
                    cboTest6.Editable = True
                    txtTest1.Editable = True
                    txtTest2.Editable = True
                    txtTest3.Editable = True
                    txtTest4.Editable = True
                    txtTest5.Editable = True
                    txtTest6.Editable = True
                    cboExpRequired1.Editable = True
                    cboExpRequired2.Editable = True
                    cboExpRequired3.Editable = True
                    cboExperience1.Editable = True
                    cboExperience2.Editable = True
                    cboExperience3.Editable = True
                    txtYears1.Editable = True
                    txtYears2.Editable = True
                    txtYears3.Editable = True
                End If
                ' The approval check column is unlocked in change mode whatever the description
                ' and requirement rights are.
                Try
                    grdApproval.Columns("Check").ReadOnly = False
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region '  EnableDisableFields
#End Region '  Miscellaneous
#Region "Grid Methods"
    ''' <summary>
    ''' Sets which cells of the account grid, the benefits grid and the functions grid can be
    ''' edited, using the mode plus the benefits and account screen rights.
    ''' </summary>
    Private Sub EnableDisableGrid()
        Try
            ' When the account grid has no "Percent" column yet, the method leaves all three grids
            ' untouched.
            If grdMain.Columns("Percent") Is Nothing Then Exit Sub
            ' In load mode every account column, benefits column index 2 and the whole functions
            ' grid are locked.
            If Mode = DATA_FORM_MODE.LoadMode Then
                If grdMain.Columns.Count > 0 Then
                    grdMain.Columns("Percent").ReadOnly = True
                    grdMain.Columns("AcctLookup").ReadOnly = True
                    grdMain.Columns("Account").ReadOnly = True
                    grdMain.Columns("Start").ReadOnly = True
                    grdMain.Columns("End").ReadOnly = True
                    grdMain.Columns("X").ReadOnly = True

                End If
                ' Benefits are addressed by position, so column index 2 must stay the editable one
                ' if the benefits grid's columns are reordered.
                grdBenefits.Columns(2).ReadOnly = True
                grdFunctions.ReadOnly = True
            Else
                ' Outside load mode, grdFunctions is left as it is here, and its state comes from
                ' EnableFunctionsGrid.
                If _USERSEC_PP0022.BenefitsOK Then
                    grdBenefits.Columns(2).ReadOnly = False
                Else
                    grdBenefits.Columns(2).ReadOnly = True
                End If
                ' The six account columns are switched together, so account lines are either fully
                ' editable or fully locked.
                If _USERSEC_PP0022.AccountScreenOK Then
                    If grdMain.Columns.Count > 0 Then
                        grdMain.Columns("Percent").ReadOnly = False
                        grdMain.Columns("AcctLookup").ReadOnly = False
                        grdMain.Columns("Account").ReadOnly = False
                        grdMain.Columns("Start").ReadOnly = False
                        grdMain.Columns("End").ReadOnly = False
                        grdMain.Columns("X").ReadOnly = False

                    End If
                Else
                    If grdMain.Columns.Count > 0 Then
                        grdMain.Columns("Percent").ReadOnly = True
                        grdMain.Columns("AcctLookup").ReadOnly = True
                        grdMain.Columns("Account").ReadOnly = True
                        grdMain.Columns("Start").ReadOnly = True
                        grdMain.Columns("End").ReadOnly = True
                        grdMain.Columns("X").ReadOnly = True

                    End If
                End If
            End If
        Catch enx As NullReferenceException
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Functions Grid"
    ''' <summary>
    ''' The functions grid and the three add-allocation commands are usable only when all four
    ''' conditions in this expression hold.
    ''' </summary>
    Private Sub EnableFunctionsGrid()
        ' The server data type must be "QDBI", function records must exist and the form must be
        ' adding or changing. AndAlso keeps Length from being read on Nothing. For example, three
        ' records in add mode on a "QDBI" server makes the grid editable, while an empty array
        ' locks it.
        Dim blnViewability As Boolean = ((EntryPoint._MySocketProxy.ServerDataType = "QDBI") AndAlso
                                         (Not _JobFunctionRecords Is Nothing) AndAlso
                                         (_JobFunctionRecords.Length <> 0) AndAlso
                                         (Mode <> DATA_FORM_MODE.LoadMode))
        tsmAddAllocation.Enabled = blnViewability
        tsmAddAllocation1.Enabled = blnViewability
        tsbAddAllocation.Enabled = blnViewability
        ' The grid's read-only state is the inverse of the command state, so the grid is editable
        ' exactly when allocations can be added.
        grdFunctions.ReadOnly = Not blnViewability
        ' Column properties are set only when the grid becomes editable, and a locked grid keeps
        ' whatever column setup it had before.
        If blnViewability Then
            SetGrdFunctionsColumnProperties()
        End If
    End Sub
#End Region
#Region "Form Methods"
#Region "SetFormMode"
    ''' <summary>
    ''' Records a mode switch in the status strip and the dirty state and then sets the
    ''' clear-account-line commands, and it does not itself call EnableDisableFields.
    ''' </summary>
    Private Sub SetFormMode(datamode As DATA_FORM_MODE)
        ' Has its own Try, so a missing status strip manager skips only the panel text and the
        ' rest of the method still runs.
        Try
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception
        End Try
        ' Entering load mode means a stored record is being shown, so it starts out clean.
        If datamode = DATA_FORM_MODE.LoadMode Then
            Dirty = False
        Else 'changing modes (not loading a record) always make the current record dirty regarless of if the user enters data 2012-03-06
            ' Runs the job code commit handler with no sender or event data, and the
            ' _CommittingCboJobCode flag is set around the call so the handler can tell this call
            ' apart from a real user selection.
            _CommittingCboJobCode = True
            cboJobCode_SelectionChangeCommitted(Nothing, Nothing)
            _CommittingCboJobCode = False
        End If

        ' Clear account line needs every condition in this expression: add or change mode, the
        ' account screen right and the Accounts tab showing. Selecting another tab does not
        ' refresh it here.
        tsmClearAccountLine.Enabled = (datamode <> DATA_FORM_MODE.LoadMode) AndAlso _USERSEC_PP0022.AccountScreenOK AndAlso (TabAddresses.SelectedTab Is tabAccounts)
        ' The toolbar button copies the menu item, so the menu item has to be set first.
        tsbClearAccountLine.Enabled = tsmClearAccountLine.Enabled

    End Sub
#End Region '  SetFormMode
#End Region '  Form Methods
#End Region '  Control (other than CRUD) Methods

#Region "Status and Button Strip(s) Methods"
#Region "Setup Methods"
    ''' <summary>
    ''' Builds the status strip manager that starts in load mode, shows the mode panel, adds the
    ''' dirty indicator and then fixes the stacking order of the menu strip and tsInfo.
    ''' </summary>
    Private Sub SetUpStatusStrips()
        ' The manager is created for this form in data form mode, and SetFormMode later writes its
        ' mode panel text through _SSManager.
        _SSManager = New TELTANORStatusStripManager(Me, TELTANORStatusStripMode.DataForm, DATA_FORM_MODE.LoadMode)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORStatusStripMode.DataForm, DATA_FORM_MODE.LoadMode)
        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = ModeString(DATA_FORM_MODE.LoadMode)
        AddDirtyPanel(_SSManager)
        ' This reordering runs after the manager has set up its strips. In Windows Forms the child
        ' index sets the z-order, and the z-order decides how docked bars stack, so MenuStrip1
        ' goes to index 5 and tsInfo to index 4.
        Me.Controls.SetChildIndex(MenuStrip1, 5)
        Me.Controls.SetChildIndex(tsInfo, 4)
    End Sub
#End Region '  Setup Methods

#End Region  '  Status and Button Strip(s) Methods
#End Region  '  Methods

End Class
