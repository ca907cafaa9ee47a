' Fills the requirements tab from _RequiredRecord and builds the program and subject lookup tables
' that some of the tab's combos use. LoadRequiredTab walks fixed-size arrays on the record,
' selects each value in its combo, and passes any value the combo cannot match to
' AddNotOnFileToCombo along with that combo's own table. PopulateProgram and PopulateSubjects
' follow one pattern. They wait until no other XDS request is running, request the master file
' only when its dictionary is empty, and wait for the reply flag. They then rebuild a
' Value/Description table filtered to CurrentDistrict and copy it once per combo. The flags
' __XDSBusy and _masterfilesReceived are shared between both populate methods and the rest of the
' form.
Imports System.IO

Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.Databases.SPCCPS
Imports TELTANORSystem.TELTANORSystemUtilities
Imports System.Windows.Forms

Imports TELTANORSystem.Databases.XDS.IO

Imports System.Linq

Imports TELTANORSystem.Reports


Imports TELTANORSystem.Databases.XDS.DB

Partial Public Class frmDAPNMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Nothing happens when there is no record or its ReqCr array is Nothing. The other arrays are
    ''' not checked, so each must hold enough entries for the highest index read from it: three for
    ''' most, six for ReqSu, ReqSubject, ReqTs, ReqTest and ReqTestScore.
    ''' </summary>
    Private Sub LoadRequiredTab()
        If IsNothing(_RequiredRecord) = False Then
            If _RequiredRecord.ReqCr IsNot Nothing Then
                ' Any exception in this block is reported, but a failure on one slot leaves every
                ' later slot on the tab unset. Keep the slot order in mind when adding fields.
                Try
                    With _RequiredRecord
                        ' Each slot follows one pattern. Assigning SelectedValue looks the value
                        ' up in the combo's list, and when no item has that value the combo ends
                        ' with no selection and SelectedValue reads Nothing. That is the cue to
                        ' hand the raw value, the combo's own table and a label to
                        ' AddNotOnFileToCombo. Slots labelled with _IV pass that field; the rest
                        ' pass the literal "**Not on file**".
                        cboCredReq1.SelectedValue = .ReqCr(0)
                        If cboCredReq1.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboCredReq1, _RequiredDataSet, .ReqCr(0), _IV, Nothing)
                        cboCredReq2.SelectedValue = .ReqCr(1)
                        If cboCredReq2.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboCredReq2, _Required2DataSet, .ReqCr(1), _IV, Nothing)
                        cboCredReq3.SelectedValue = .ReqCr(2)
                        If cboCredReq3.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboCredReq3, _Required3DataSet, .ReqCr(2), _IV, Nothing)

                        cboCredentials1.SelectedValue = .ReqCredential(0)
                        ' The credential slots are the only ones that pass a two-element array of
                        ' blank strings as the last argument; every other call passes Nothing
                        ' there.
                        If cboCredentials1.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboCredentials1, _CredentialsDataSet, .ReqCredential(0), "**Not on file**", {"  ", "  "})
                        cboCredentials2.SelectedValue = .ReqCredential(1)
                        If cboCredentials2.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboCredentials2, _Credentials2DataSet, .ReqCredential(1), "**Not on file**", {"  ", "  "})
                        cboCredentials3.SelectedValue = .ReqCredential(2)
                        If cboCredentials3.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboCredentials3, _Credentials3DataSet, .ReqCredential(2), "**Not on file**", {"  ", "  "})

                        cboEdRequired1.SelectedValue = .ReqDt(0)
                        If cboEdRequired1.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboEdRequired1, _Required4DataSet, .ReqDt(0), _IV, Nothing)
                        cboEdRequired2.SelectedValue = .ReqDt(1)
                        If cboEdRequired2.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboEdRequired2, _Required5DataSet, .ReqDt(1), _IV, Nothing)
                        cboEdRequired3.SelectedValue = .ReqDt(2)
                        If cboEdRequired3.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboEdRequired3, _Required6DataSet, .ReqDt(2), _IV, Nothing)

                        cboEdDegree1.SelectedValue = .ReqDegree(0)
                        If cboEdDegree1.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboEdDegree1, _DegreeDataSet, .ReqDegree(0), "**Not on file**", Nothing)
                        cboEdDegree2.SelectedValue = .ReqDegree(1)
                        If cboEdDegree2.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboEdDegree2, _Degree2DataSet, .ReqDegree(1), "**Not on file**", Nothing)
                        cboEdDegree3.SelectedValue = .ReqDegree(2)
                        If cboEdDegree3.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboEdDegree3, _Degree3DataSet, .ReqDegree(2), "**Not on file**", Nothing)

                        ' Program numbers are turned into text padded to four digits before
                        ' matching, because the table PopulateProgram builds holds Code strings.
                        ' For example, 12 becomes "0012", while 12345 stays as is since PadLeft
                        ' never truncates. The same padded text goes to the fallback.
                        cboEdProgram1.SelectedValue = .ReqProgGrad(0).ToString.PadLeft(4, CChar("0"))
                        If cboEdProgram1.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboEdProgram1, _ProgramDataSet, .ReqProgGrad(0).ToString.PadLeft(4, CChar("0")), "**Not on file**", Nothing)
                        cboEdProgram2.SelectedValue = .ReqProgGrad(1).ToString.PadLeft(4, CChar("0"))
                        If cboEdProgram2.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboEdProgram2, _Program2DataSet, .ReqProgGrad(1).ToString.PadLeft(4, CChar("0")), "**Not on file**", Nothing)
                        cboEdProgram3.SelectedValue = .ReqProgGrad(2).ToString.PadLeft(4, CChar("0"))
                        If cboEdProgram3.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboEdProgram3, _Program3DataSet, .ReqProgGrad(2).ToString.PadLeft(4, CChar("0")), "**Not on file**", Nothing)

                        cboSubRequired1.SelectedValue = .ReqSu(0)
                        If cboSubRequired1.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboSubRequired1, _Required7DataSet, .ReqSu(0), _IV, Nothing)
                        cboSubRequired2.SelectedValue = .ReqSu(1)
                        If cboSubRequired2.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboSubRequired2, _Required8DataSet, .ReqSu(1), _IV, Nothing)
                        cboSubRequired3.SelectedValue = .ReqSu(2)
                        If cboSubRequired3.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboSubRequired3, _Required9DataSet, .ReqSu(2), _IV, Nothing)
                        cboSubRequired4.SelectedValue = .ReqSu(3)
                        If cboSubRequired4.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboSubRequired4, _Required10DataSet, .ReqSu(3), _IV, Nothing)
                        cboSubRequired5.SelectedValue = .ReqSu(4)
                        If cboSubRequired5.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboSubRequired5, _Required11DataSet, .ReqSu(4), _IV, Nothing)
                        cboSubRequired6.SelectedValue = .ReqSu(5)
                        If cboSubRequired6.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboSubRequired6, _Required12DataSet, .ReqSu(5), _IV, Nothing)

                        ' Subject slots are touched only when the stored number is above zero. A
                        ' zero or negative entry leaves the combo showing whatever it already had,
                        ' and nothing is passed to the fallback. A positive value is padded like
                        ' program codes, so 7 becomes "0007", to match the Code strings
                        ' PopulateSubjects stores.
                        If .ReqSubject(0) > 0 Then
                            cboSubject1.SelectedValue = .ReqSubject(0).ToString.PadLeft(4, CChar("0"))
                            If cboSubject1.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboSubject1, _SubjectDataSet, .ReqSubject(0).ToString.PadLeft(4, CChar("0")), "**Not on file**", Nothing)
                        End If
                        If .ReqSubject(1) > 0 Then
                            cboSubject2.SelectedValue = .ReqSubject(1).ToString.PadLeft(4, CChar("0"))
                            If cboSubject2.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboSubject2, _Subject2DataSet, .ReqSubject(1).ToString.PadLeft(4, CChar("0")), "**Not on file**", Nothing)
                        End If
                        If .ReqSubject(2) > 0 Then
                            cboSubject3.SelectedValue = .ReqSubject(2).ToString.PadLeft(4, CChar("0"))
                            If cboSubject3.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboSubject3, _Subject3DataSet, .ReqSubject(2).ToString.PadLeft(4, CChar("0")), "**Not on file**", Nothing)
                        End If
                        If .ReqSubject(3) > 0 Then
                            cboSubject4.SelectedValue = .ReqSubject(3).ToString.PadLeft(4, CChar("0"))
                            If cboSubject4.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboSubject4, _Subject4DataSet, .ReqSubject(3).ToString.PadLeft(4, CChar("0")), "**Not on file**", Nothing)
                        End If
                        If .ReqSubject(4) > 0 Then
                            cboSubject5.SelectedValue = .ReqSubject(4).ToString.PadLeft(4, CChar("0"))
                            If cboSubject5.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboSubject5, _Subject5DataSet, .ReqSubject(4).ToString.PadLeft(4, CChar("0")), "**Not on file**", Nothing)
                        End If
                        If .ReqSubject(5) > 0 Then
                            cboSubject6.SelectedValue = .ReqSubject(5).ToString.PadLeft(4, CChar("0"))
                            If cboSubject6.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboSubject6, _Subject6DataSet, .ReqSubject(5).ToString.PadLeft(4, CChar("0")), "**Not on file**", Nothing)
                        End If

                        ' For the skill and test slots the unpadded value is matched first, and
                        ' only the text handed to AddNotOnFileToCombo is padded to four digits.
                        cboSkRequired1.SelectedValue = .ReqSk(0)
                        If cboSkRequired1.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboSkRequired1, _Required13DataSet, .ReqSk(0).ToString.PadLeft(4, CChar("0")), _IV, Nothing)
                        cboSkRequired2.SelectedValue = .ReqSk(1)
                        If cboSkRequired2.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboSkRequired2, _Required14DataSet, .ReqSk(1).ToString.PadLeft(4, CChar("0")), _IV, Nothing)
                        cboSkRequired3.SelectedValue = .ReqSk(2)
                        If cboSkRequired3.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboSkRequired3, _Required15DataSet, .ReqSk(2).ToString.PadLeft(4, CChar("0")), _IV, Nothing)

                        cboSkills1.SelectedValue = .ReqSkill(0)
                        If cboSkills1.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboSkills1, _SkillsDataSet, .ReqSkill(0).ToString.PadLeft(4, CChar("0")), "**Not on file**", Nothing)
                        cboSkills2.SelectedValue = .ReqSkill(1)
                        If cboSkills2.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboSkills2, _Skills2DataSet, .ReqSkill(1).ToString.PadLeft(4, CChar("0")), "**Not on file**", Nothing)
                        cboSkills3.SelectedValue = .ReqSkill(2)
                        If cboSkills3.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboSkills3, _Skills3DataSet, .ReqSkill(2).ToString.PadLeft(4, CChar("0")), "**Not on file**", Nothing)

                        cboTestRequired1.SelectedValue = .ReqTs(0)
                        If cboTestRequired1.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboTestRequired1, _Required16DataSet, .ReqTs(0).ToString.PadLeft(4, CChar("0")), _IV, Nothing)
                        cboTestRequired2.SelectedValue = .ReqTs(1)
                        If cboTestRequired2.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboTestRequired2, _Required17DataSet, .ReqTs(1).ToString.PadLeft(4, CChar("0")), _IV, Nothing)
                        cboTestRequired3.SelectedValue = .ReqTs(2)
                        If cboTestRequired3.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboTestRequired3, _Required18DataSet, .ReqTs(2).ToString.PadLeft(4, CChar("0")), _IV, Nothing)
                        cboTestRequired4.SelectedValue = .ReqTs(3)
                        If cboTestRequired4.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboTestRequired4, _Required19DataSet, .ReqTs(3).ToString.PadLeft(4, CChar("0")), _IV, Nothing)
                        cboTestRequired5.SelectedValue = .ReqTs(4)
                        If cboTestRequired5.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboTestRequired5, _Required20DataSet, .ReqTs(4).ToString.PadLeft(4, CChar("0")), _IV, Nothing)
                        cboTestRequired6.SelectedValue = .ReqTs(5)
                        If cboTestRequired6.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboTestRequired6, _Required21DataSet, .ReqTs(5).ToString.PadLeft(4, CChar("0")), _IV, Nothing)

                        cboTest1.SelectedValue = .ReqTest(0)
                        If cboTest1.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboTest1, _TestInfoDataSet, .ReqTest(0).ToString.PadLeft(4, CChar("0")), "**Not on file**", Nothing)
                        cboTest2.SelectedValue = .ReqTest(1)
                        If cboTest2.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboTest2, _TestInfo2DataSet, .ReqTest(1).ToString.PadLeft(4, CChar("0")), "**Not on file**", Nothing)
                        cboTest3.SelectedValue = .ReqTest(2)
                        If cboTest3.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboTest3, _TestInfo3DataSet, .ReqTest(2).ToString.PadLeft(4, CChar("0")), "**Not on file**", Nothing)
                        cboTest4.SelectedValue = .ReqTest(3)
                        If cboTest4.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboTest4, _TestInfo4DataSet, .ReqTest(3).ToString.PadLeft(4, CChar("0")), "**Not on file**", Nothing)
                        cboTest5.SelectedValue = .ReqTest(4)
                        If cboTest5.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboTest5, _TestInfo5DataSet, .ReqTest(4).ToString.PadLeft(4, CChar("0")), "**Not on file**", Nothing)
                        cboTest6.SelectedValue = .ReqTest(5)
                        If cboTest6.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboTest6, _TestInfo6DataSet, .ReqTest(5).ToString.PadLeft(4, CChar("0")), "**Not on file**", Nothing)

                        ' A score of zero leaves the text box as it was rather than clearing it,
                        ' so earlier text survives a record holding zero. Non-zero scores are
                        ' padded to four digits, so 85 shows as "0085".
                        If .ReqTestScore(0) <> 0 Then txtTest1.Text = .ReqTestScore(0).ToString.PadLeft(4, CChar("0"))
                        If .ReqTestScore(1) <> 0 Then txtTest2.Text = .ReqTestScore(1).ToString.PadLeft(4, CChar("0"))
                        If .ReqTestScore(2) <> 0 Then txtTest3.Text = .ReqTestScore(2).ToString.PadLeft(4, CChar("0"))
                        If .ReqTestScore(3) <> 0 Then txtTest4.Text = .ReqTestScore(3).ToString.PadLeft(4, CChar("0"))
                        If .ReqTestScore(4) <> 0 Then txtTest5.Text = .ReqTestScore(4).ToString.PadLeft(4, CChar("0"))
                        If .ReqTestScore(5) <> 0 Then txtTest6.Text = .ReqTestScore(5).ToString.PadLeft(4, CChar("0"))

                        cboExpRequired1.SelectedValue = .ReqEx(0)
                        If cboExpRequired1.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboExpRequired1, _Required22DataSet, .ReqEx(0), _IV, Nothing)
                        cboExpRequired2.SelectedValue = .ReqEx(1)
                        If cboExpRequired2.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboExpRequired2, _Required23DataSet, .ReqEx(1), _IV, Nothing)
                        cboExpRequired3.SelectedValue = .ReqEx(2)
                        If cboExpRequired3.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboExpRequired3, _Required24DataSet, .ReqEx(2), _IV, Nothing)

                        ' Years use a two-digit pad: 5 shows as "05" and 12 as "12". Zero again
                        ' leaves the box untouched.
                        If .ReqExpYears(0) <> 0 Then txtYears1.Text = .ReqExpYears(0).ToString.PadLeft(2, CChar("0"))
                        If .ReqExpYears(1) <> 0 Then txtYears2.Text = .ReqExpYears(1).ToString.PadLeft(2, CChar("0"))
                        If .ReqExpYears(2) <> 0 Then txtYears3.Text = .ReqExpYears(2).ToString.PadLeft(2, CChar("0"))

                        cboExperience1.SelectedValue = .ReqExperience(0)
                        If cboExperience1.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboExperience1, _Experience1DataSet, .ReqExperience(0), "**Not on file**", Nothing)
                        cboExperience2.SelectedValue = .ReqExperience(1)
                        If cboExperience2.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboExperience2, _Experience2DataSet, .ReqExperience(1), "**Not on file**", Nothing)
                        cboExperience3.SelectedValue = .ReqExperience(2)
                        If cboExperience3.SelectedValue Is Nothing Then AddNotOnFileToCombo(cboExperience3, _Experience3DataSet, .ReqExperience(2), "**Not on file**", Nothing)

                    End With
                Catch ex As Exception
                    ' Only the exception message is shown, with the form caption as the title. The
                    ' method then returns normally with the tab partly filled.
                    MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds _ProgramDataSet and its two copies from _ProgramGradDictionary, fetching the
    ''' PERPAY.M_PROGRAM_GRAD master file first only when the dictionary is empty. Later calls reuse
    ''' the dictionary and make no request.
    ''' </summary>
    Private Sub PopulateProgram()

        ' Waits for any XDS request already in flight, pumping the message loop with DoEvents so
        ' the form keeps handling events. The loop ends only once __XDSBusy has been cleared.
        While __XDSBusy
            Application.DoEvents()
        End While

        ' The busy flag is claimed before the callback is registered, so another populate method
        ' entering its own wait loop holds off until this one releases it.
        __XDSBusy = True

        TELTANORGlobal.RegisterXDSCallBack(_XDSCB)

        Dim aLoadNeeded As Boolean = False
        ' _requestedProgram is set True only when a request is queued and reset to False
        ' otherwise, so its value always describes this call alone.
        If _ProgramGradDictionary.Count <= 0 Then
            QSSXDSProxy.ADDMF("PERPAY.M_PROGRAM_GRAD", " ")
            _requestedProgram = True
            aLoadNeeded = True
        Else
            _requestedProgram = False
        End If

        ' _masterfilesReceived is cleared before GetRequestedMF and never set again in this
        ' method, so the wait below ends only when code outside it sets the flag True. This branch
        ' also leaves __XDSBusy True. It has to be cleared elsewhere, or the next populate method
        ' stays in its first wait loop.
        If aLoadNeeded Then
            _masterfilesReceived = False
            Application.DoEvents()
            QSSXDSProxy.GetRequestedMF()
            While _masterfilesReceived = False
                Application.DoEvents()
            End While
        Else
            ' No request was made, so the busy flag taken above is released at once.
            __XDSBusy = False
        End If

        ' Clear removes rows but keeps columns, so the columns are added only on the first call,
        ' guarded by _ProgramColumnsAdded. Adding them again would fail on the duplicate names.
        _ProgramDataSet.Clear()

        If _ProgramColumnsAdded = False Then
            _ProgramDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _ProgramDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _ProgramColumnsAdded = True
        End If

        ' A row with an empty Value goes in first, giving the combos a choice with no program
        ' selected.
        Dim r As DataRow = _ProgramDataSet.NewRow
        r("Value") = ""
        r("Description") = "       "
        _ProgramDataSet.Rows.Add(r)

        Dim aProgramGrad As M_PROGRAM_GRAD = New M_PROGRAM_GRAD

        ' Each dictionary value is assigned to an M_PROGRAM_GRAD variable, and only entries whose
        ' trimmed district text equals CurrentDistrict are listed. The description joins code and
        ' name, so code "0012" reads "0012 - " followed by its name.
        For Each de As KeyValuePair(Of String, IMasterfileRetriever) In _ProgramGradDictionary
            aProgramGrad = de.Value
            If CurrentDistrict = aProgramGrad.Dist.ToString.Trim Then
                r = _ProgramDataSet.NewRow
                r("Value") = aProgramGrad.Code
                r("Description") = aProgramGrad.Code & " - " & aProgramGrad.Name
                _ProgramDataSet.Rows.Add(r)
            End If
        Next

        Dim aSort As String = ""
        Dim aOrder As String = ""
        Dim aSortString As String = ""

        ' The view is sorted ascending by description text, which effectively orders by code. Any
        ' exception from setting Sort is swallowed, leaving that view unsorted.
        aSort = "Description"
        aOrder = " ASC"
        aSortString = "{0} {1}"
        Try
            _ProgramDataSet.DefaultView.Sort = String.Format(aSortString, aSort, aOrder)
        Catch ex As Exception

        End Try

        ' Each of the three program combos gets its own copy. Combos bound to one shared table
        ' would share a list position and follow each other's selection. A copy's DefaultView
        ' starts unsorted, so the sort is applied again to each.
        _Program2DataSet = _ProgramDataSet.Copy
        Try
            _Program2DataSet.DefaultView.Sort = String.Format(aSortString, aSort, aOrder)
        Catch ex As Exception

        End Try

        _Program3DataSet = _ProgramDataSet.Copy
        Try
            _Program3DataSet.DefaultView.Sort = String.Format(aSortString, aSort, aOrder)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same flow as PopulateProgram, but for the PERPAY.M_SUBJECT master file. It shares the same
    ''' busy and received flags, tracks its request in _requestedSubject, and ends with six sorted
    ''' tables, one per subject combo.
    ''' </summary>
    Private Sub PopulateSubjects()

        While __XDSBusy
            Application.DoEvents()
        End While

        __XDSBusy = True

        TELTANORGlobal.RegisterXDSCallBack(_XDSCB)

        Dim aLoadNeeded As Boolean = False
        If _SubjectDictionary.Count <= 0 Then
            QSSXDSProxy.ADDMF("PERPAY.M_SUBJECT", " ")
            _requestedSubject = True
            aLoadNeeded = True
        Else
            _requestedSubject = False
        End If

        ' As in PopulateProgram, the load branch leaves __XDSBusy set and waits until
        ' _masterfilesReceived is set True from outside this method.
        If aLoadNeeded Then
            _masterfilesReceived = False
            Application.DoEvents()
            QSSXDSProxy.GetRequestedMF()
            While _masterfilesReceived = False
                Application.DoEvents()
            End While
        Else
            __XDSBusy = False
        End If

        _SubjectDataSet.Clear()

        ' _SubjectColumnsAdded keeps the Value and Description columns from being added twice
        ' across calls, since the Clear above removes only rows.
        If _SubjectColumnsAdded = False Then
            _SubjectDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _SubjectDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _SubjectColumnsAdded = True
        End If

        Dim r As DataRow = _SubjectDataSet.NewRow
        r("Value") = ""
        r("Description") = "       "
        _SubjectDataSet.Rows.Add(r)

        Dim aSubject As M_SUBJECT = New M_SUBJECT
        Dim aSubjectCode As Integer

        ' Subjects are filtered on CurrentDistrict the same way. Value holds the Code text as
        ' stored, which is what the padded subject numbers in LoadRequiredTab must equal exactly.
        For Each de As KeyValuePair(Of String, IMasterfileRetriever) In _SubjectDictionary
            aSubject = de.Value
            If CurrentDistrict = aSubject.Dist.ToString.Trim Then
                Integer.TryParse(aSubject.Code, aSubjectCode)
                r = _SubjectDataSet.NewRow
                r("Value") = aSubject.Code
                r("Description") = aSubject.Code & " - " & aSubject.Name
                _SubjectDataSet.Rows.Add(r)
            End If
        Next

        Dim aSort As String = ""
        Dim aOrder As String = ""
        Dim aSortString As String = ""

        aSort = "Description"
        aOrder = " ASC"
        aSortString = "{0} {1}"
        Try
            _SubjectDataSet.DefaultView.Sort = String.Format(aSortString, aSort, aOrder)
        Catch ex As Exception

        End Try

        ' _SubjectDataSet itself backs the first subject combo, and these five copies back the
        ' other five. The sort is reapplied to each because a copy's view starts unsorted.
        _Subject2DataSet = _SubjectDataSet.Copy
        Try
            _Subject2DataSet.DefaultView.Sort = String.Format(aSortString, aSort, aOrder)
        Catch ex As Exception

        End Try

        _Subject3DataSet = _SubjectDataSet.Copy
        Try
            _Subject3DataSet.DefaultView.Sort = String.Format(aSortString, aSort, aOrder)
        Catch ex As Exception

        End Try

        _Subject4DataSet = _SubjectDataSet.Copy
        Try
            _Subject4DataSet.DefaultView.Sort = String.Format(aSortString, aSort, aOrder)
        Catch ex As Exception

        End Try

        _Subject5DataSet = _SubjectDataSet.Copy
        Try
            _Subject5DataSet.DefaultView.Sort = String.Format(aSortString, aSort, aOrder)
        Catch ex As Exception

        End Try

        _Subject6DataSet = _SubjectDataSet.Copy
        Try
            _Subject6DataSet.DefaultView.Sort = String.Format(aSortString, aSort, aOrder)
        Catch ex As Exception

        End Try


    End Sub

End Class
