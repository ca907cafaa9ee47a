' Sets which commands, menu items, input fields and grid columns of the position master form are
' usable, and prepares the form's status strip, icons and position picker. EnableDisableFields and
' EnableDisableGrid first force their controls off or read-only, then switch some back on from
' Mode, Dirty, the selected tab, the loaded MasterFile and the rights in _USERSEC_PP0020 and
' _USERSEC_POSOLAP. SetFormMode writes the mode text to the status-strip panel, then either clears
' Dirty or replays the job-code commit handler so calculated fields refresh. SetUpStatusStrips
' creates _SSManager, which SetFormMode and DisplayMessage both go through, so it has to run
' before they can show anything. Most methods catch and discard every exception, so a failure
' partway through leaves the controls reached so far changed and the rest as they were.
Option Strict Off
Option Explicit On

Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Controls.SharedClasses
Imports TELTANORSystem.Net.Sockets
Imports TELTANORSystem.VB_REPLACEMENT_FUNCTIONS
Imports TELTANORSystem.Serializer


Partial Public Class frmDAPMF
    Inherits Form
    Implements _IComplicatedMasterFile

#Region "Methods"

    ''' <summary>
    ''' Each call rebuilds the whole command and field state from the current Mode, Dirty, tab,
    ''' MasterFile and rights, because every group is reset before it is re-enabled. The result
    ''' therefore never depends on what an earlier call left behind, and the method can be called
    ''' again after any of those inputs change.
    ''' </summary>
    Private Sub EnableDisableFields()
        'This procedure will be used To disable Or Enable based on Actions that
        'concur with the field.  Example Of uses;
        'if a field has not been loaded with data then It should be disabled.

        If _MySetup Then Exit Sub

        ' An exception anywhere below is swallowed by the empty Catch, so the pass stops silently.
        ' Controls already handled keep their new state and later ones keep their old state.
        Try

            ' In VIEW (inspect) mode the overlap field is always read-only. In any other mode it follows the
            ' overlap security setting.
            If Mode = DATA_FORM_MODE.VIEW Then
                txtMaxOverlap.Editable = False
            Else
                ' Example: in eEdit mode with OverlapEnabled False, txtMaxOverlap stays read-only,
                ' the same as in VIEW mode.
                If _USERSEC_POSOLAP.OverlapEnabled = True Then
                    txtMaxOverlap.Editable = True
                Else
                    txtMaxOverlap.Editable = False
                End If
            End If

            ' Sorting the position list is only offered in VIEW mode.
            mnuSortPositionList.Enabled = (_Mode = DATA_FORM_MODE.VIEW)

            'clear form option
            tsbClearForm.Enabled = False
            ' Clear Tab and Default Requirements start disabled here. Only the non-VIEW branch
            ' below turns them back on.
            mnuClearForm.Enabled = False
            mnuDefaultRequirements.Enabled = False

            If Mode = DATA_FORM_MODE.VIEW Then
                ' no enabling of clear form
            Else

                ' Only tab indexes 1, 2 and 3 allow clearing. Index 0 and any other value fall to
                ' Case Else, which repeats the disabled state already set above.
                Select Case TabAddresses.SelectedIndex
                    Case 1
                        tsbClearForm.Enabled = True
                        mnuClearForm.Enabled = True
                    Case 2
                        tsbClearForm.Enabled = True
                        mnuClearForm.Enabled = True
                    Case 3
                        tsbClearForm.Enabled = True
                        mnuClearForm.Enabled = True
                    Case Else
                        tsbClearForm.Enabled = False
                        mnuClearForm.Enabled = False
                End Select

                ' Default Requirements does not depend on the selected tab. It is on in every mode
                ' except VIEW.
                mnuDefaultRequirements.Enabled = True

            End If

            ' The save buttons are enabled only outside VIEW mode and only while Dirty is True.
            mnuSaveAndReturn.Enabled = False
            tsbSaveandReturn.Enabled = False
            mnuSaveAndStay.Enabled = False
            tsbSaveandStay.Enabled = False

            If Not Mode = DATA_FORM_MODE.VIEW Then
                ' Example: entering eEdit with no unsaved change leaves all four save items off.
                ' They turn on only when this method runs again after Dirty has become True.
                If Dirty = True Then
                    mnuSaveAndReturn.Enabled = True
                    tsbSaveandReturn.Enabled = True
                    mnuSaveAndStay.Enabled = True
                    tsbSaveandStay.Enabled = True

                End If
            End If

            Dim strPositionTemp As String
            ' Strings.Left returns the whole text when it is shorter than six characters. So a
            ' picker showing only spaces trims to nothing and keeps Delete off, while any visible
            ' character in the first six is enough to pass the check below.
            strPositionTemp = Strings.Left(cboSelectPosition.Text, 6)

            'Delete First
            mnuDelete.Enabled = False
            tsbDelete.Enabled = False

            ' Delete needs every condition in this chain: DeleteOK, a loaded MasterFile, neither
            ' the global nor the record security flag equal to "R", VIEW mode, and a non-blank
            ' position in the picker. A Nothing MasterFile keeps it disabled.
            If _USERSEC_PP0020.DeleteOK Then
                If MasterFile IsNot Nothing Then
                    ' Only a flag equal to "R" blocks. Any other value passes this test, and the
                    ' Add and Change blocks below test the same two flags.
                    If Not (MasterFile.GlobalSecurityFlag = "R") Then
                        If Not (MasterFile.SecurityFlag = "R") Then
                            If Mode = DATA_FORM_MODE.VIEW Then
                                If strPositionTemp.Trim <> "" Then
                                    mnuDelete.Enabled = True
                                    tsbDelete.Enabled = True
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' Add and Add No Preload always get the same state. They need AddOK, a loaded
            ' MasterFile, neither flag "R", and VIEW mode. Unlike Delete, they do not need a
            ' position in the picker.
            mnuAdd.Enabled = False
            tsbAdd.Enabled = False
            mnuAddNoPreload.Enabled = False
            tsbAddNoPreload.Enabled = False

            If _USERSEC_PP0020.AddOK Then
                If MasterFile IsNot Nothing Then
                    If Not (MasterFile.GlobalSecurityFlag = "R") Then
                        If Not (MasterFile.SecurityFlag = "R") Then
                            If Mode = DATA_FORM_MODE.VIEW Then
                                mnuAdd.Enabled = True
                                tsbAdd.Enabled = True
                                mnuAddNoPreload.Enabled = True
                                tsbAddNoPreload.Enabled = True
                            Else
                                'no enable
                            End If
                        End If
                    End If
                End If
            End If

            ' Allow user to edit/override position numbers
            tsmOverrideOdometer.Enabled = False
            tsbOverrideOdometer.Enabled = False

            ' Overriding the auto-number is offered only in add mode. Without
            ' AllowAutoNumOverride both items keep the disabled state set just above.
            If _USERSEC_PP0020.AllowAutoNumOverride Then
                ' This If sets the same two items that were just reset, so its Else branch changes
                ' nothing. The items can only end up enabled in eAdd mode.
                If Mode = DATA_FORM_MODE.eAdd Then
                    tsmOverrideOdometer.Enabled = True
                    tsbOverrideOdometer.Enabled = True
                Else
                    tsmOverrideOdometer.Enabled = False
                    tsbOverrideOdometer.Enabled = False
                End If
            End If

            mnuChange.Enabled = False
            tsbChange.Enabled = False

            ' Change uses the same security chain as Add. It is enabled only when the mode is
            ' VIEW mode.
            If _USERSEC_PP0020.ChangeOK Then
                If MasterFile IsNot Nothing Then
                    If Not (MasterFile.GlobalSecurityFlag = "R") Then
                        If Not (MasterFile.SecurityFlag = "R") Then
                            If Mode = DATA_FORM_MODE.VIEW Then
                                mnuChange.Enabled = True
                                tsbChange.Enabled = True
                            End If
                        End If
                    End If
                End If
            End If

            mnuInspect.Enabled = False
            tsbInspect.Enabled = False

            ' Inspect is enabled in every mode except VIEW, and only with InspectOK.
            If _USERSEC_PP0020.InspectOK Then
                If Mode = DATA_FORM_MODE.VIEW Then
                    'no enable
                Else
                    mnuInspect.Enabled = True
                    tsbInspect.Enabled = True
                End If
            End If

            ' InstaPrint is hidden rather than disabled, and this runs on every call, so no mode
            ' or right ever shows it here. SetupIcons still gives it an image and a tooltip.
            tsbInstaprint.Visible = False
            mnuInstaprint.Visible = False

            'Set these controls uneditable ALWAYS (turn them on intentionally when allowed)

            cboSelectPosition.Editable = True

            ' Baseline: every field below starts read-only. A field added to the form must go in
            ' this list and in the add (eAdd) and change (eEdit) blocks, or it keeps its previous
            ' state.
            txtPosition.Editable = False
            txtName.Editable = False
            txtAbbr.Editable = False

            cboJobCode.Editable = False
            cboCategory.Editable = False
            ' UcD_Dist_Position1 is switched through Editable like the surrounding fields.
            ' Placement1, further down, is switched through Enabled instead.
            UcD_Dist_Position1.Editable = False
            txtComment.Editable = False
            cboAbsenceLoc.Editable = False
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
            ' Placement1 is set through Enabled rather than Editable, so outside add and change
            ' modes it is disabled, not merely read-only.
            Placement1.Enabled = False
            cboCalculateFlag.Editable = False
            txtProjectionAmt.Editable = False
            cboPosBenefits.Editable = False
            cboProjOpen.Editable = False
            cboJobSharing.Editable = False
            cboContractType.Editable = False
            cboExperience.Editable = False
            cboSeniority.Editable = False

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

            ' How editable the position number is in add mode: with the override right and
            ' auto-numbering on, it follows _OverrideOdometer. With the override right and
            ' auto-numbering off, it is editable. Without the right, it is editable only when
            ' auto-numbering is off.
            If Mode = DATA_FORM_MODE.eAdd Then

                ' In add mode this overrides the True set on the picker just before the baseline
                ' list, so the picker stays editable only outside add and change modes.
                cboSelectPosition.Editable = False
                If _USERSEC_PP0020.AllowAutoNumOverride Then
                    If _UseOdometer = True Then
                        ' Allow user to override position number
                        If _OverrideOdometer = True Then
                            txtPosition.Editable = True
                        Else
                            txtPosition.Editable = False
                        End If
                    Else
                        ' Auto-numbering is turned off so always edit position numbers
                        txtPosition.Editable = True
                    End If
                Else
                    ' no auto number edit
                    txtPosition.Editable = (Not _UseOdometer)
                End If

                ' A PositionNameMode of "2" keeps name and abbreviation read-only in both add and
                ' change mode. Any other value opens them.
                If _USERSEC_PP0020.PositionNameMode = "2" Then
                    txtName.Editable = False
                    txtAbbr.Editable = False
                Else
                    txtName.Editable = True
                    txtAbbr.Editable = True
                End If
                ' From here the add block reopens every baseline field except cboAbsenceLoc and
                ' txtComment. Those two open only under the server check below.
                cboJobCode.Editable = True
                UcD_Dist_Position1.Editable = True
                dtpBoardApprDate.Editable = True
                dtpPosStart.Editable = True
                dtpPosEnd.Editable = True
                dtpAppOpen.Editable = True
                dtpAppClose.Editable = True
                cboStatus.Editable = True
                cboRollover.Editable = True
                ' Absence location and comment open only when the socket proxy reports the server
                ' data type "QDBI". Otherwise they keep the read-only baseline, even in add mode.
                If EntryPoint._MySocketProxy.ServerDataType = "QDBI" Then
                    cboAbsenceLoc.Editable = True
                    txtComment.Editable = True
                End If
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
                txtProjectionAmt.Editable = True
                cboPosBenefits.Editable = True
                cboProjOpen.Editable = True
                cboJobSharing.Editable = True
                cboContractType.Editable = True
                cboExperience.Editable = True
                cboSeniority.Editable = True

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

            ' Change mode opens the same fields as add mode, except txtPosition. It is never
            ' set here, so it stays read-only from the baseline.
            If Mode = DATA_FORM_MODE.eEdit Then

                ' Locks the picker in change mode as well. A field added to this block must also
                ' be added to the add block and to the baseline list.
                cboSelectPosition.Editable = False
                If _USERSEC_PP0020.PositionNameMode = "2" Then
                    txtName.Editable = False
                    txtAbbr.Editable = False
                Else
                    txtName.Editable = True
                    txtAbbr.Editable = True
                End If
                cboJobCode.Editable = True
                UcD_Dist_Position1.Editable = True
                dtpBoardApprDate.Editable = True
                dtpPosStart.Editable = True
                dtpPosEnd.Editable = True
                dtpAppOpen.Editable = True
                dtpAppClose.Editable = True
                cboStatus.Editable = True
                cboRollover.Editable = True
                ' The same "QDBI" server check as in add mode. On any other server type, absence
                ' location and comment stay read-only while editing.
                If EntryPoint._MySocketProxy.ServerDataType = "QDBI" Then
                    cboAbsenceLoc.Editable = True
                    txtComment.Editable = True
                End If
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
                'moved from cboJobCode because of null error
                Placement1.Enabled = True

                cboCalculateFlag.Editable = True
                txtProjectionAmt.Editable = True
                cboPosBenefits.Editable = True
                cboProjOpen.Editable = True
                cboJobSharing.Editable = True
                cboContractType.Editable = True
                cboExperience.Editable = True
                cboSeniority.Editable = True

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


        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Decides between locked and open using ADD_MODE, not the eAdd, eEdit and VIEW values that
    ''' EnableDisableFields tests. Every mode other than ADD_MODE, including VIEW, takes the Else
    ''' branch. Like the other methods here, it swallows any exception.
    ''' </summary>
    Private Sub EnableDisableGrid()
        'This procedure will be used To disable Or Enable the grid columns
        'based on the current mode and the user's account security.
        Try

            ' Nothing here changes until grdMain has a Percent column. Only that name is checked,
            ' so the other five account columns and colSelectFlag in grdBenefits are expected to
            ' exist whenever Percent does. If one is missing, the exception is swallowed and the
            ' remaining columns keep their old state.
            If grdMain.Columns("Percent") Is Nothing Then
                Exit Sub
            End If

            If Mode = DATA_FORM_MODE.ADD_MODE Then
                grdMain.Columns("Percent").ReadOnly = True
                grdMain.Columns("AcctLookup").ReadOnly = True
                grdMain.Columns("Account").ReadOnly = True
                grdMain.Columns("Start").ReadOnly = True
                grdMain.Columns("End").ReadOnly = True
                grdMain.Columns("X").ReadOnly = True

                ' In ADD_MODE the benefit selection column is locked too, whatever the user's
                ' rights are.
                grdBenefits.Columns("colSelectFlag").ReadOnly = True

            Else 'denotes MODE_CHANGE

                ' Outside ADD_MODE, benefits can be ticked regardless of rights. Only the account
                ' columns depend on AccountScreenOK.
                grdBenefits.Columns("colSelectFlag").ReadOnly = False

                ' AccountScreenOK unlocks or locks all six account columns together. Example:
                ' without it, a user outside ADD_MODE can still tick benefits but cannot edit any
                ' account line.
                If _USERSEC_PP0020.AccountScreenOK Then
                    grdMain.Columns("Percent").ReadOnly = False
                    grdMain.Columns("AcctLookup").ReadOnly = False
                    grdMain.Columns("Account").ReadOnly = False
                    grdMain.Columns("Start").ReadOnly = False
                    grdMain.Columns("End").ReadOnly = False
                    grdMain.Columns("X").ReadOnly = False
                Else
                    grdMain.Columns("Percent").ReadOnly = True
                    grdMain.Columns("AcctLookup").ReadOnly = True
                    grdMain.Columns("Account").ReadOnly = True
                    grdMain.Columns("Start").ReadOnly = True
                    grdMain.Columns("End").ReadOnly = True
                    grdMain.Columns("X").ReadOnly = True
                End If

            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The datamode argument is not assigned to Mode here. It is only used for the panel text, the
    ''' Dirty reset, the job-code refresh and the clear-account-line state.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        'This procedure will be used for setting the form mode in the form property and the Data
        ' Access Mode Panel.

        Try
            ' If SetUpStatusStrips has not yet created _SSManager, this line fails and the Catch
            ' swallows the error. The rest of the method runs anyway, because it sits outside that
            ' Try.
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception

        End Try

        ' Dirty is reset only for ADD_MODE. Every other mode keeps whatever Dirty value it had
        ' before.
        If datamode = DATA_FORM_MODE.ADD_MODE Then
            'MANUALLY SETTING DIRTY FLAG TO FALSE HERE
            Dirty = False
        Else
            ' Run procedure so calculated fields get updated
            _CommittingCboJobCode = True
            ' The handler is called directly with Nothing for sender and event args, and
            ' _CommittingCboJobCode is True only while it runs. No Try surrounds this call, so if
            ' the handler throws, the flag stays True and the exception reaches the caller of
            ' SetFormMode.
            cboJobCode_SelectionChangeCommitted(Nothing, Nothing)
            _CommittingCboJobCode = False
        End If

        'If add mode or tab sel <> acct noen enabled
        tsmClearAccountLine.Enabled = (datamode <> DATA_FORM_MODE.ADD_MODE) AndAlso (_USERSEC_PP0020.AccountScreenOK) AndAlso (TabAddresses.SelectedTab Is tabAccounts)
        ' The toolbar button copies the menu item's state, so both always agree. Example: outside
        ' ADD_MODE, with AccountScreenOK but a tab other than tabAccounts selected, both are off.
        ' AndAlso stops at the first False condition.
        tsbClearAccountLine.Enabled = tsmClearAccountLine.Enabled

    End Sub


    ''' <summary>
    ''' Creates _SSManager and shows the mode panel with ADD_MODE text, then adds the dirty panel
    ''' through AddDirtyPanel. Both SetFormMode and DisplayMessage rely on the manager created here.
    ''' </summary>
    Private Sub SetUpStatusStrips()

        ' Set up the first status strip
        _SSManager = New TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager(Me, TELTANORStatusStripMode.DATA_FORM_DATAMODE, DATA_FORM_MODE.ADD_MODE)

        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True,
                                     TELTANORStatusStripMode.DATA_FORM_DATAMODE, DATA_FORM_MODE.ADD_MODE)

        ' Show the data access mode panel
        _SSManager.DataAccessModePanel.Visible = True
        ' Sets the same ADD_MODE panel text that SetFormMode writes, so the panel reads correctly
        ' before the first mode change.
        _SSManager.DataAccessModePanel.Text = ModeString(DATA_FORM_MODE.ADD_MODE)


        'insert the dirty panel
        AddDirtyPanel(_SSManager)

        ' Moves MenuStrip1 and tsInfo within the form's Controls collection after the status
        ' strips have been added. In Windows Forms the child index decides the order in which
        ' docked controls are laid out.
        Me.Controls.SetChildIndex(MenuStrip1, 5)
        Me.Controls.SetChildIndex(tsInfo, 4)


    End Sub
    ''' <summary>
    ''' Assigns images by icon name and sets tooltips. The menu item and toolbar button of each
    ''' command get the same icon name. Most shortcut texts in the tooltips are fixed strings, so
    ''' they do not follow changes to the actual shortcut keys.
    ''' </summary>
    Private Sub SetupIcons()

        mnuExit.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap
        tsbSaveandReturn.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap
        tsbSaveandReturn.ToolTipText = "Save and Return [F2]"
        mnuSaveAndReturn.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap
        tsbSaveandStay.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoFLOPPY24").ToBitmap
        tsbSaveandStay.ToolTipText = "Save and Stay [F9]"
        mnuSaveAndStay.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoFLOPPY24").ToBitmap

        tsbAdd.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCREATE24").ToBitmap
        tsbAdd.ToolTipText = "Add [Ctrl+F6]"
        mnuAdd.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCREATE24").ToBitmap
        tsbAddNoPreload.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCREATE_NO_PRELOAD24").ToBitmap
        tsbAddNoPreload.ToolTipText = "Add No Preload [Shift+F6]"
        mnuAddNoPreload.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCREATE_NO_PRELOAD24").ToBitmap

        tsmOverrideOdometer.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPENCILSMALL24").ToBitmap
        ' Reuses the image assigned on the line above, so this line has to stay after that
        ' assignment.
        tsbOverrideOdometer.Image = tsmOverrideOdometer.Image
        ' This tooltip is built from the menu item's own text and shortcut display string, so it
        ' follows changes to that item, unlike the fixed tooltips around it.
        tsbOverrideOdometer.ToolTipText = tsmOverrideOdometer.Text & " [" & tsmOverrideOdometer.ShortcutKeyDisplayString & "]"

        tsbDelete.ToolTipText = "Delete Position [Ctrl+F8]"
        tsbDelete.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        mnuDelete.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        tsbChange.ToolTipText = "Change [Ctrl+F9]"
        tsbChange.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoUP24").ToBitmap
        mnuChange.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoUP24").ToBitmap
        tsbInspect.ToolTipText = "Inspect [Ctrl+F5]"
        tsbInspect.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoSEARCH224").ToBitmap
        mnuInspect.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoSEARCH224").ToBitmap
        tsbClearForm.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClearForm.ToolTipText = "Clear Tab [Ctrl+F1]"
        mnuClearForm.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap


        'this one no change
        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        mnuPrintScreen.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        tsbGridOutput.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoTABLE24").ToBitmap
        tsbGridOutput.ToolTipText = "Grid Output [Shift + F11]"
        mnuGridOutput.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoTABLE24").ToBitmap
        tsbInstaprint.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoWRITE24").ToBitmap
        tsbInstaprint.ToolTipText = "InstaPrint - [Ctrl + F11] "
        mnuInstaprint.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoWRITE24").ToBitmap


        tsmClearAccountLine.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoREMOVEROW24").ToBitmap
        ' Built from the menu item's text and shortcut string, like the override tooltip. The
        ' button's image is copied on the next line, after the menu item has received its own.
        tsbClearAccountLine.ToolTipText = tsmClearAccountLine.Text & " [" & tsmClearAccountLine.ShortcutKeyDisplayString & "]"
        tsbClearAccountLine.Image = tsmClearAccountLine.Image

        ' These two buttons get only images here, no tooltips.
        btnSearch.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoBINOCULR16").ToBitmap
        btnRecalcFTE.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoTOOLS24").ToBitmap

        SetupMenuAndButton(tsmSearchForEmployees, tsbSearchForEmployees, "icoBINOCULR24", "", Nothing)


    End Sub

    ''' <summary>
    ''' Returns quietly before SetUpStatusStrips has created _SSManager. Errors from
    ''' setStatusMessage are swallowed too, so the caller gets no sign when a message is not shown.
    ''' </summary>
    Public Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage

        Try
            If _SSManager Is Nothing Then Exit Sub
            _SSManager.setStatusMessage(pstrMessage)
        Catch ex As Exception

        End Try

    End Sub

    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
    End Sub
    ''' <summary>
    ''' Empties the position picker and leaves it holding exactly one item built from two single
    ''' spaces. If the picker shows that item, the six-character check in EnableDisableFields trims
    ''' to nothing, so Delete stays off.
    ''' </summary>
    Private Sub ClearSiblingsCombo()

        Try

            With cboSelectPosition
                ' The blank item is added after Clear, so the picker ends with that one item and
                ' nothing else. Any exception from either call is swallowed.
                .Clear()

                Dim li As New TELTANORListItem(" ", " ")
                .Items.Add(li)
            End With

        Catch ex As Exception

        End Try

    End Sub

#End Region

End Class
