' Fills the requirements tabs of the form from the loaded position record and builds the program
' and subject lookup tables that hold the value and description pairs for those lists.
' LoadRequiredTab pushes each stored code into a combo box's SelectedValue, and when the combo
' finds no matching item it calls AddNotOnFileToCombo with that combo's table and code.
' PopulateProgram and PopulateSubjects share one pattern: wait on the shared __XDSBusy flag,
' request the masterfile only when its dictionary is empty, pump messages until
' _masterfilesReceived turns true, then rebuild a two-column table filtered to CurrentDistrict and
' copy it into the numbered tables.
Imports TELTANORSystem.Databases
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.TELTANORNetBase.QSSXDSProxy

Partial Public Class frmDAPMF
    Inherits Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Walks the record's parallel requirement arrays by fixed index and puts each entry into its
    ''' matching numbered combo box or text box. The arrays are read at fixed indexes, up to 0 to 5
    ''' for the six-slot groups. Any exception ends the fill at that point and is discarded, so
    ''' fields after the failing one keep whatever they held before the call.
    ''' </summary>
    Private Sub LoadRequiredTab()
        ' Nothing is loaded when there is no record or its ReqCr array is Nothing; the other
        ' arrays are read without their own check.
        If Not IsNothing(_PositionRecord) AndAlso Not IsNothing(_PositionRecord.ReqCr) Then
            Try
                With _PositionRecord
                    ' tab 5
                    cboCredReq1.SelectedValue = .ReqCr(0)
                    ' SelectedValue reads back as Nothing when no item in the combo's list has a
                    ' value equal to the one assigned, so a code missing from the lookup table, or
                    ' from a list not yet filled, takes this branch.
                    If cboCredReq1.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboCredReq1, _RequiredDataSet, .ReqCr(0), _IV, Nothing)
                    End If
                    cboCredReq2.SelectedValue = .ReqCr(1)
                    If cboCredReq2.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboCredReq2, _Required2DataSet, .ReqCr(1), _IV, Nothing)
                    End If
                    cboCredReq3.SelectedValue = .ReqCr(2)
                    If cboCredReq3.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboCredReq3, _Required3DataSet, .ReqCr(2), _IV, Nothing)
                    End If
                    cboCredentials1.SelectedValue = .ReqCredential(0)
                    If cboCredentials1.SelectedValue Is Nothing Then
                        ' Unlike the _IV rows above, the credential rows pass the literal "**Not
                        ' on file**" label and an extra two-element array of two-space strings to
                        ' AddNotOnFileToCombo.
                        AddNotOnFileToCombo(cboCredentials1, _CredentialsDataSet, .ReqCredential(0), "**Not on file**", New String() {"  ", "  "})
                    End If
                    cboCredentials2.SelectedValue = .ReqCredential(1)
                    If cboCredentials2.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboCredentials2, _Credentials2DataSet, .ReqCredential(1), "**Not on file**", New String() {"  ", "  "})
                    End If
                    cboCredentials3.SelectedValue = .ReqCredential(2)
                    If cboCredentials3.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboCredentials3, _Credentials3DataSet, .ReqCredential(2), "**Not on file**", New String() {"  ", "  "})
                    End If

                    ' tab 2
                    cboEdRequired1.SelectedValue = .ReqDt(0)
                    ' Each numbered combo is paired with its own numbered data set, so the
                    ' fallback entry for slot 1 is added only to slot 1's table.
                    If cboEdRequired1.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboEdRequired1, _Required4DataSet, .ReqDt(0), _IV, Nothing)
                    End If
                    cboEdRequired2.SelectedValue = .ReqDt(1)
                    If cboEdRequired2.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboEdRequired2, _Required5DataSet, .ReqDt(1), _IV, Nothing)
                    End If
                    cboEdRequired3.SelectedValue = .ReqDt(2)
                    If cboEdRequired3.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboEdRequired3, _Required6DataSet, .ReqDt(2), _IV, Nothing)
                    End If
                    cboEdDegree1.SelectedValue = .ReqDegree(0)
                    If cboEdDegree1.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboEdDegree1, _DegreeDataSet, .ReqDegree(0), "**Not on file**", Nothing)
                    End If
                    cboEdDegree2.SelectedValue = .ReqDegree(1)
                    If cboEdDegree2.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboEdDegree2, _Degree2DataSet, .ReqDegree(1), "**Not on file**", Nothing)
                    End If
                    cboEdDegree3.SelectedValue = .ReqDegree(2)
                    If cboEdDegree3.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboEdDegree3, _Degree3DataSet, .ReqDegree(2), "**Not on file**", Nothing)
                    End If
                    ' Program codes are turned into four-digit, zero-padded text before matching,
                    ' because the stored value is compared against the string "Value" column of
                    ' the program table. For example 7 becomes "0007" and 123 becomes "0123",
                    ' while a code that already has four or more digits is left as is.
                    cboEdProgram1.SelectedValue = .ReqProgGrad(0).ToString.PadLeft(4, "0"c)
                    If cboEdProgram1.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboEdProgram1, _ProgramDataSet, .ReqProgGrad(0).ToString.PadLeft(4, "0"c), "**Not on file**", Nothing)
                    End If
                    cboEdProgram2.SelectedValue = .ReqProgGrad(1).ToString.PadLeft(4, "0"c)
                    If cboEdProgram2.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboEdProgram2, _Program2DataSet, .ReqProgGrad(1).ToString.PadLeft(4, "0"c), "**Not on file**", Nothing)
                    End If
                    cboEdProgram3.SelectedValue = .ReqProgGrad(2).ToString.PadLeft(4, "0"c)
                    If cboEdProgram3.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboEdProgram3, _Program3DataSet, .ReqProgGrad(2).ToString.PadLeft(4, "0"c), "**Not on file**", Nothing)
                    End If

                    ' tab 3
                    cboSubRequired1.SelectedValue = .ReqSu(0)
                    If cboSubRequired1.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboSubRequired1, _Required7DataSet, .ReqSu(0), _IV, Nothing)
                    End If
                    cboSubRequired2.SelectedValue = .ReqSu(1)
                    If cboSubRequired2.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboSubRequired2, _Required8DataSet, .ReqSu(1), _IV, Nothing)
                    End If
                    cboSubRequired3.SelectedValue = .ReqSu(2)
                    If cboSubRequired3.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboSubRequired3, _Required9DataSet, .ReqSu(2), _IV, Nothing)
                    End If
                    cboSubRequired4.SelectedValue = .ReqSu(3)
                    If cboSubRequired4.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboSubRequired4, _Required10DataSet, .ReqSu(3), _IV, Nothing)
                    End If
                    cboSubRequired5.SelectedValue = .ReqSu(4)
                    If cboSubRequired5.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboSubRequired5, _Required11DataSet, .ReqSu(4), _IV, Nothing)
                    End If
                    cboSubRequired6.SelectedValue = .ReqSu(5)
                    If cboSubRequired6.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboSubRequired6, _Required12DataSet, .ReqSu(5), _IV, Nothing)
                    End If
                    ' Subject codes get the same four-digit padding as program codes, for both the
                    ' lookup and the fallback entry, so 42 is matched and, if missing, added as
                    ' "0042".
                    cboSubject1.SelectedValue = .ReqSubject(0).ToString.PadLeft(4, "0"c)
                    If cboSubject1.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboSubject1, _SubjectDataSet, .ReqSubject(0).ToString.PadLeft(4, "0"c), "**Not on file**", Nothing)
                    End If
                    cboSubject2.SelectedValue = .ReqSubject(1).ToString.PadLeft(4, "0"c)
                    If cboSubject2.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboSubject2, _Subject2DataSet, .ReqSubject(1).ToString.PadLeft(4, "0"c), "**Not on file**", Nothing)
                    End If
                    cboSubject3.SelectedValue = .ReqSubject(2).ToString.PadLeft(4, "0"c)
                    If cboSubject3.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboSubject3, _Subject3DataSet, .ReqSubject(2).ToString.PadLeft(4, "0"c), "**Not on file**", Nothing)
                    End If
                    cboSubject4.SelectedValue = .ReqSubject(3).ToString.PadLeft(4, "0"c)
                    If cboSubject4.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboSubject4, _Subject4DataSet, .ReqSubject(3).ToString.PadLeft(4, "0"c), "**Not on file**", Nothing)
                    End If
                    cboSubject5.SelectedValue = .ReqSubject(4).ToString.PadLeft(4, "0"c)
                    If cboSubject5.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboSubject5, _Subject5DataSet, .ReqSubject(4).ToString.PadLeft(4, "0"c), "**Not on file**", Nothing)
                    End If
                    cboSubject6.SelectedValue = .ReqSubject(5).ToString.PadLeft(4, "0"c)
                    If cboSubject6.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboSubject6, _Subject6DataSet, .ReqSubject(5).ToString.PadLeft(4, "0"c), "**Not on file**", Nothing)
                    End If
                    ' From here the lookup uses the record's value unpadded, while the entry added
                    ' on a miss carries the four-digit padded form; a stored 5 is tried as 5 and,
                    ' if not found, added as "0005".
                    cboSkRequired1.SelectedValue = .ReqSk(0)
                    If cboSkRequired1.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboSkRequired1, _Required13DataSet, .ReqSk(0).ToString.PadLeft(4, "0"c), _IV, Nothing)
                    End If
                    cboSkRequired2.SelectedValue = .ReqSk(1)
                    If cboSkRequired2.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboSkRequired2, _Required14DataSet, .ReqSk(1).ToString.PadLeft(4, "0"c), _IV, Nothing)
                    End If
                    cboSkRequired3.SelectedValue = .ReqSk(2)
                    If cboSkRequired3.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboSkRequired3, _Required15DataSet, .ReqSk(2).ToString.PadLeft(4, "0"c), _IV, Nothing)
                    End If
                    cboSkills1.SelectedValue = .ReqSkill(0)
                    If cboSkills1.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboSkills1, _SkillsDataSet, .ReqSkill(0).ToString.PadLeft(4, "0"c), "**Not on file**", Nothing)
                    End If
                    cboSkills2.SelectedValue = .ReqSkill(1)
                    If cboSkills2.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboSkills2, _Skills2DataSet, .ReqSkill(1).ToString.PadLeft(4, "0"c), "**Not on file**", Nothing)
                    End If
                    cboSkills3.SelectedValue = .ReqSkill(2)
                    If cboSkills3.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboSkills3, _Skills3DataSet, .ReqSkill(2).ToString.PadLeft(4, "0"c), "**Not on file**", Nothing)
                    End If

                    ' tab 4
                    cboTestRequired1.SelectedValue = .ReqTs(0)
                    If cboTestRequired1.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboTestRequired1, _Required16DataSet, .ReqTs(0).ToString.PadLeft(4, "0"c), _IV, Nothing)
                    End If
                    cboTestRequired2.SelectedValue = .ReqTs(1)
                    If cboTestRequired2.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboTestRequired2, _Required17DataSet, .ReqTs(1).ToString.PadLeft(4, "0"c), _IV, Nothing)
                    End If
                    cboTestRequired3.SelectedValue = .ReqTs(2)
                    If cboTestRequired3.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboTestRequired3, _Required18DataSet, .ReqTs(2).ToString.PadLeft(4, "0"c), _IV, Nothing)
                    End If
                    cboTestRequired4.SelectedValue = .ReqTs(3)
                    If cboTestRequired4.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboTestRequired4, _Required19DataSet, .ReqTs(3).ToString.PadLeft(4, "0"c), _IV, Nothing)
                    End If
                    cboTestRequired5.SelectedValue = .ReqTs(4)
                    If cboTestRequired5.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboTestRequired5, _Required20DataSet, .ReqTs(4).ToString.PadLeft(4, "0"c), _IV, Nothing)
                    End If
                    cboTestRequired6.SelectedValue = .ReqTs(5)
                    If cboTestRequired6.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboTestRequired6, _Required21DataSet, .ReqTs(5).ToString.PadLeft(4, "0"c), _IV, Nothing)
                    End If

                    ' Test rows follow the skill rows: raw value for the selection, padded text
                    ' for the "**Not on file**" entry.
                    cboTest1.SelectedValue = .ReqTest(0)
                    If cboTest1.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboTest1, _TestInfoDataSet, .ReqTest(0).ToString.PadLeft(4, "0"c), "**Not on file**", Nothing)
                    End If
                    cboTest2.SelectedValue = .ReqTest(1)
                    If cboTest2.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboTest2, _TestInfo2DataSet, .ReqTest(1).ToString.PadLeft(4, "0"c), "**Not on file**", Nothing)
                    End If
                    cboTest3.SelectedValue = .ReqTest(2)
                    If cboTest3.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboTest3, _TestInfo3DataSet, .ReqTest(2).ToString.PadLeft(4, "0"c), "**Not on file**", Nothing)
                    End If
                    cboTest4.SelectedValue = .ReqTest(3)
                    If cboTest4.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboTest4, _TestInfo4DataSet, .ReqTest(3).ToString.PadLeft(4, "0"c), "**Not on file**", Nothing)
                    End If
                    cboTest5.SelectedValue = .ReqTest(4)
                    If cboTest5.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboTest5, _TestInfo5DataSet, .ReqTest(4).ToString.PadLeft(4, "0"c), "**Not on file**", Nothing)
                    End If
                    cboTest6.SelectedValue = .ReqTest(5)
                    If cboTest6.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboTest6, _TestInfo6DataSet, .ReqTest(5).ToString.PadLeft(4, "0"c), "**Not on file**", Nothing)
                    End If

                    ' A score of zero leaves the text box untouched, so zero counts as no score
                    ' entered rather than as a score of 0. A non-zero score is padded to four
                    ' digits, so 85 shows as "0085" and 1200 stays "1200".
                    If .ReqTestScore(0) <> 0 Then
                        txtTest1.Text = .ReqTestScore(0).ToString.PadLeft(4, "0"c)
                    End If
                    If .ReqTestScore(1) <> 0 Then
                        txtTest2.Text = .ReqTestScore(1).ToString.PadLeft(4, "0"c)
                    End If
                    If .ReqTestScore(2) <> 0 Then
                        txtTest3.Text = .ReqTestScore(2).ToString.PadLeft(4, "0"c)
                    End If
                    If .ReqTestScore(3) <> 0 Then
                        txtTest4.Text = .ReqTestScore(3).ToString.PadLeft(4, "0"c)
                    End If
                    If .ReqTestScore(4) <> 0 Then
                        txtTest5.Text = .ReqTestScore(4).ToString.PadLeft(4, "0"c)
                    End If
                    If .ReqTestScore(5) <> 0 Then
                        txtTest6.Text = .ReqTestScore(5).ToString.PadLeft(4, "0"c)
                    End If

                    ' tab 5
                    cboExpRequired1.SelectedValue = .ReqEx(0)
                    If cboExpRequired1.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboExpRequired1, _Required22DataSet, .ReqEx(0), _IV, Nothing)
                    End If
                    cboExpRequired2.SelectedValue = .ReqEx(1)
                    If cboExpRequired2.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboExpRequired2, _Required23DataSet, .ReqEx(1), _IV, Nothing)
                    End If
                    cboExpRequired3.SelectedValue = .ReqEx(2)
                    If cboExpRequired3.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboExpRequired3, _Required24DataSet, .ReqEx(2), _IV, Nothing)
                    End If
                    ' Experience years use two-digit padding instead of four, so 3 shows as "03"
                    ' and 12 stays "12"; zero again leaves the box as it was.
                    If .ReqExpYears(0) <> 0 Then
                        txtYears1.Text = .ReqExpYears(0).ToString.PadLeft(2, "0"c)
                    End If
                    If .ReqExpYears(1) <> 0 Then
                        txtYears2.Text = .ReqExpYears(1).ToString.PadLeft(2, "0"c)
                    End If
                    If .ReqExpYears(2) <> 0 Then
                        txtYears3.Text = .ReqExpYears(2).ToString.PadLeft(2, "0"c)
                    End If
                    ' Experience combos use the stored value unpadded for both the lookup and the
                    ' fallback entry.
                    cboExperience1.SelectedValue = .ReqExperience(0)
                    If cboExperience1.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboExperience1, _Experience1DataSet, .ReqExperience(0), "**Not on file**", Nothing)
                    End If
                    cboExperience2.SelectedValue = .ReqExperience(1)
                    If cboExperience2.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboExperience2, _Experience2DataSet, .ReqExperience(1), "**Not on file**", Nothing)
                    End If
                    cboExperience3.SelectedValue = .ReqExperience(2)
                    If cboExperience3.SelectedValue Is Nothing Then
                        AddNotOnFileToCombo(cboExperience3, _Experience3DataSet, .ReqExperience(2), "**Not on file**", Nothing)
                    End If
                End With
            Catch ex As System.Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Builds _ProgramDataSet from the program masterfile entries for the current district,
    ''' fetching them first only when the cached dictionary is empty. It then makes two copies so
    ''' each of the three numbered program tables has its own rows and its own sorted view.
    ''' </summary>
    Private Sub PopulateProgram()
        ' __XDSBusy is shared with PopulateSubjects and any other requester, so this loop waits
        ' for the flag to clear. DoEvents keeps the form responsive and lets the pending reply be
        ' handled while it waits.
        While __XDSBusy
            Application.DoEvents()
        End While
        ' Claims the flag before registering the callback and queuing a request, so a second
        ' caller entering now waits in its own loop.
        __XDSBusy = True


        ' The callback is registered on every call, including the branch that fetches nothing.
        RegisterXDSCallBack(_XDSCB)

        Dim GetProgram As Boolean = False
        ' An empty dictionary is the only trigger for a fetch; once entries exist they are reused
        ' as they are, and _requestedProgram records which case applied.
        If _ProgramGradDictionary.Count <= 0 Then
            ADDMF("PERPAY.M_PROGRAM_GRAD", " ")
            _requestedProgram = True
            GetProgram = True
        Else
            'Not clear dictionary anymore, should be up to date
            _requestedProgram = False

        End If
        ' When a fetch was queued, the received flag is reset before GetRequestedMF is called and
        ' then polled until it turns true. This method does not clear __XDSBusy on this branch.
        If GetProgram Then
            _masterfilesReceived = False
            Application.DoEvents()
            GetRequestedMF()
            While Not _masterfilesReceived
                Application.DoEvents()
            End While
        Else
            ' No request went out, so the busy flag is released here.
            __XDSBusy = False
        End If


        ' Clear removes rows but keeps the columns, which is why the columns are added only once
        ' behind _ProgramColumnsAdded; adding a column with the same name again would throw.
        _ProgramDataSet.Clear()
        If Not _ProgramColumnsAdded Then
            _ProgramDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _ProgramDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _ProgramColumnsAdded = True
        End If

        ' A leading row with an empty Value and a blank description gives the lists an entry that
        ' stands for no selection.
        Dim row As DataRow
        row = _ProgramDataSet.NewRow
        row("Value") = ""
        row("Description") = "       "
        _ProgramDataSet.Rows.Add(row)
        Dim ProgramRec As New PERPAY.M_PROGRAM_GRAD
        ' Each dictionary value is cast to M_PROGRAM_GRAD, so an entry of another type would throw
        ' here and stop the rebuild.
        For Each kvp As KeyValuePair(Of String, IMasterfileRetriever) In _ProgramGradDictionary
            ProgramRec = CType(kvp.Value, PERPAY.M_PROGRAM_GRAD)

            ' Only records whose district, converted to text and trimmed, equals CurrentDistrict
            ' are kept; a district stored as " 12" matches "12", while any other district is
            ' skipped. Each kept row shows as "code - name".
            If CurrentDistrict = ProgramRec.Dist.ToString.Trim Then
                row = _ProgramDataSet.NewRow
                row("Value") = ProgramRec.Code
                row("Description") = ProgramRec.Code & " - " & ProgramRec.Name
                _ProgramDataSet.Rows.Add(row)
            End If
        Next

        'sort on description -- column name normally default
        'never got the tbl.defaultView.sort = "name asc" to work.  This method does
        Dim strColumn As String = ""

        'column names are in every table in the .Columns
        strColumn = "Description"
        ' strSort already starts with a space and the format adds another, so the sort text is
        ' "Description  ASC" with two spaces.
        Dim strSort As String = ""
        strSort = " ASC"

        Dim formatStr As String = "{0} {1}"

        'sort the program table
        Try
            ' The sort is set on the table's DefaultView, not on its rows; any error from parsing
            ' the sort text is discarded and the view is left as it was.
            _ProgramDataSet.DefaultView.Sort = String.Format(formatStr, strColumn, strSort)
        Catch ex As Exception
        End Try


        ' Copy gives a new table with the same columns and rows. Its DefaultView is a separate
        ' object, which is why the sort is assigned again on each copy.
        _Program2DataSet = _ProgramDataSet.Copy

        'sort the program table
        Try
            _Program2DataSet.DefaultView.Sort = String.Format(formatStr, strColumn, strSort)
        Catch ex As Exception
        End Try

        ' The third program table is copied from the first table's current rows, just as the
        ' second was.
        _Program3DataSet = _ProgramDataSet.Copy

        Try
            _Program3DataSet.DefaultView.Sort = String.Format(formatStr, strColumn, strSort)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds _SubjectDataSet from the subject masterfile entries for the current district and
    ''' copies it into five more numbered tables, one for each subject slot. It uses the same wait,
    ''' fetch and rebuild steps as PopulateProgram and shares the same __XDSBusy and
    ''' _masterfilesReceived flags with it.
    ''' </summary>
    Private Sub PopulateSubjects()
        ' Waits while another request holds the shared busy flag, pumping messages so that
        ' request's reply can arrive.
        While __XDSBusy
            Application.DoEvents()
        End While
        __XDSBusy = True
        ' The callback is registered again on every call, as in PopulateProgram.
        RegisterXDSCallBack(_XDSCB)
        Dim GetSubject As Boolean = False

        ' Subjects are fetched only when none are cached yet; otherwise the existing dictionary
        ' entries are reused.
        If _SubjectDictionary.Count <= 0 Then
            ADDMF("PERPAY.M_SUBJECT", " ")
            _requestedSubject = True
            GetSubject = True
        Else
            _requestedSubject = False

        End If
        ' The received flag is reset before the request so a value left over from an earlier fetch
        ' cannot end the wait loop at once.
        If GetSubject Then

            _masterfilesReceived = False
            Application.DoEvents()

            GetRequestedMF()

            While Not _masterfilesReceived
                Application.DoEvents()
            End While
        Else

            ' Nothing was requested, so the busy flag is released immediately.
            __XDSBusy = False
        End If

        ' Rows are cleared on each rebuild, but the two columns are added only on the first call.
        _SubjectDataSet.Clear()
        If Not _SubjectColumnsAdded Then
            _SubjectDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _SubjectDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _SubjectColumnsAdded = True
        End If

        ' The blank first row gives each subject list an empty choice ahead of the real codes.
        Dim row As DataRow
        row = _SubjectDataSet.NewRow
        row("Value") = ""
        row("Description") = "       "
        _SubjectDataSet.Rows.Add(row)

        Dim Subject As New PERPAY.M_SUBJECT
        ' Entries are cast to M_SUBJECT, so each value in _SubjectDictionary has to be of that
        ' type.
        For Each kvp As KeyValuePair(Of String, IMasterfileRetriever) In _SubjectDictionary
            Subject = CType(kvp.Value, PERPAY.M_SUBJECT)

            ' Keeps only subjects whose trimmed district text equals CurrentDistrict; the row
            ' stores the code as text, shown as "code - name".
            If CurrentDistrict = Subject.Dist.ToString.Trim Then
                Dim Code As Integer

                Integer.TryParse(Subject.Code, Code)

                row = _SubjectDataSet.NewRow
                row("Value") = Subject.Code
                row("Description") = Subject.Code & " - " & Subject.Name
                _SubjectDataSet.Rows.Add(row)
            End If
        Next

        'sort on description -- column name normally default
        'never got the tbl.defaultView.sort = "name asc" to work.  This method does
        Dim strColumn As String = ""

        'column names are in every table in the .Columns
        strColumn = "Description"
        Dim strSort As String = ""
        strSort = " ASC"

        Dim formatStr As String = "{0} {1}"

        'sort the subject table
        Try
            ' Applies the same "Description  ASC" view sort as for programs, discarding any error.
            _SubjectDataSet.DefaultView.Sort = String.Format(formatStr, strColumn, strSort)
        Catch ex As Exception
        End Try


        ' Each of the five copies takes the first table's rows as they are at this point, blank
        ' row included, and then gets its own view sort.
        _Subject2DataSet = _SubjectDataSet.Copy

        'sort the subject table
        Try
            _Subject2DataSet.DefaultView.Sort = String.Format(formatStr, strColumn, strSort)
        Catch ex As Exception
        End Try

        ' Copies three to six repeat the copy-then-sort steps, one for each remaining subject
        ' slot.
        _Subject3DataSet = _SubjectDataSet.Copy

        Try
            _Subject3DataSet.DefaultView.Sort = String.Format(formatStr, strColumn, strSort)
        Catch ex As Exception
        End Try
        _Subject4DataSet = _SubjectDataSet.Copy

        Try
            _Subject4DataSet.DefaultView.Sort = String.Format(formatStr, strColumn, strSort)
        Catch ex As Exception
        End Try
        _Subject5DataSet = _SubjectDataSet.Copy

        Try
            _Subject5DataSet.DefaultView.Sort = String.Format(formatStr, strColumn, strSort)
        Catch ex As Exception
        End Try
        _Subject6DataSet = _SubjectDataSet.Copy

        Try
            _Subject6DataSet.DefaultView.Sort = String.Format(formatStr, strColumn, strSort)
        Catch ex As Exception
        End Try

    End Sub
End Class
