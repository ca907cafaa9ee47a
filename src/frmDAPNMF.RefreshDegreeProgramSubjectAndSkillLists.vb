' Refreshes the degree, program, subject and skill code drop-downs from masterfile data when the
' matching menu command is chosen, with one handler per list. Each handler follows the same path:
' it remembers the values selected in its combo boxes and the form's Dirty flag, then waits until
' __XDSBusy is False before setting it True and registering _XDSCB. It then queues one masterfile
' name with ADDMF, calls GetRequestedMF, and pumps Application.DoEvents until _masterfilesReceived
' turns True. Next it rebuilds a two-column Value/Description table from the matching dictionary
' after a leading blank row, keeping only entries for CurrentDistrict. Each combo box gets its own
' sorted copy of that table, the saved selections are put back where possible, and Dirty gets back
' its earlier value.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.TELTANORNetBase.QSSXDSProxy
Imports TELTANORSystem.Databases.PERPAY

Partial Public Class frmDAPNMF
    Inherits System.Windows.Forms.Form

    Private Sub mnuRefreshDegreeTypes_Click(sender As System.Object, e As System.EventArgs) Handles mnuRefreshDegreeTypes.Click
        ' save current selection values
        Dim savesel1 As String = ""
        Dim savesel2 As String = ""
        Dim savesel3 As String = ""
        ' SelectedValue is Nothing when a combo has no selection or no data source yet, so
        ' ToString throws; the empty catch then leaves the saved value as "".
        Try
            savesel1 = cboEdDegree1.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            savesel2 = cboEdDegree2.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            savesel3 = cboEdDegree3.SelectedValue.ToString
        Catch ex As Exception

        End Try

        ' Dirty is captured before any rebinding. Later steps swap data sources and set
        ' SelectedValue, which can fire change handlers; restoring the flag at the end keeps a
        ' refresh from counting as an edit.
        Dim currdirty As Boolean = Dirty
        ' Waits for any request already in progress. DoEvents keeps the message loop running so
        ' that whatever clears __XDSBusy can run while this handler waits.
        Do While __XDSBusy
            Application.DoEvents()
        Loop

        ' Claims the busy flag before registering the callback and queuing the masterfile, so
        ' another refresh handler waits at its own loop instead of issuing a second request at the
        ' same time.
        __XDSBusy = True
        TELTANORSystem.TELTANORNetBase.TELTANORGlobal.RegisterXDSCallBack(_XDSCB)
        ADDMF("PERPAY.M_DEGREE_TYPE", " ")
        _requestedDegree = True
        _masterfilesReceived = False
        Application.DoEvents()
        GetRequestedMF()
        ' Blocks here until _masterfilesReceived is True. The flag was reset to False just above,
        ' so an earlier completion cannot end this wait early. Nothing in this handler sets it, so
        ' the wait ends only when other code does.
        Do While Not _masterfilesReceived
            Application.DoEvents()
        Loop

        ' Clear drops the rows but keeps the columns. That is why columns are added only once,
        ' guarded by _DegreeColumnsAdded; adding "Value" to a table that already has it would
        ' throw.
        _DegreeDataSet.Clear()

        If Not _DegreeColumnsAdded Then
            _DegreeDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _DegreeDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _DegreeColumnsAdded = True
        End If

        ' A blank entry with Value "" and a Description of spaces goes in first, so each combo can
        ' show no choice. A saved selection of "" from an empty combo matches this row when it is
        ' restored.
        Dim newdegreerow As DataRow = _DegreeDataSet.NewRow
        newdegreerow("Value") = ""
        newdegreerow("Description") = "       "
        _DegreeDataSet.Rows.Add(newdegreerow)

        Dim degreerow As M_DEGREE_TYPE = New M_DEGREE_TYPE
        ' Each dictionary value is cast to M_DEGREE_TYPE; an entry of any other type throws
        ' InvalidCastException.
        For Each degree As KeyValuePair(Of String, IMasterfileRetriever) In _DegreeDictionary
            degreerow = CType(degree.Value, M_DEGREE_TYPE)
            ' Only rows whose Dist, trimmed, equals CurrentDistrict are listed. For example, Dist
            ' "01 " matches a CurrentDistrict of "01", while "02" is skipped. The Description is
            ' the code, " - " and the name, so "BA" with name "Arts" shows as "BA - Arts", and
            ' sorting by Description orders by code first.
            If CurrentDistrict = degreerow.Dist.ToString.Trim Then
                newdegreerow = _DegreeDataSet.NewRow
                newdegreerow("Value") = degreerow.Code
                newdegreerow("Description") = degreerow.Code & " - " & degreerow.Name
                _DegreeDataSet.Rows.Add(newdegreerow)
            End If
        Next

        Dim sortcolumn As String = ""
        Dim sortdirection As String = ""
        Dim sortString As String = ""
        sortcolumn = "Description"
        sortdirection = " ASC"
        sortString = "{0} {1}"

        ' The sort string becomes "Description  ASC". A failure to apply it is swallowed and
        ' leaves the view in insertion order.
        Try
            _DegreeDataSet.DefaultView.Sort = String.Format(sortString, sortcolumn, sortdirection)
        Catch ex As Exception
        End Try

        ' Copy gives the second and third combos their own tables with the same rows. A copied
        ' table has its own DefaultView, so the sort is set again on each one. Separate tables
        ' keep the three combos from sharing one currency position, which would make a selection
        ' in one move the others.
        _Degree2DataSet = _DegreeDataSet.Copy
        Try
            _Degree2DataSet.DefaultView.Sort = String.Format(sortString, sortcolumn, sortdirection)
        Catch ex As Exception
        End Try

        _Degree3DataSet = _DegreeDataSet.Copy
        Try
            _Degree3DataSet.DefaultView.Sort = String.Format(sortString, sortcolumn, sortdirection)
        Catch ex As Exception
        End Try


        ' DisplayMember shows the "code - name" text, while ValueMember makes SelectedValue return
        ' the bare code. That bare code is what the restore step below matches against.
        cboEdDegree1.DataSource = _DegreeDataSet
        cboEdDegree1.DisplayMember = "Description"
        cboEdDegree1.ValueMember = "Value"
        cboEdDegree2.DataSource = _Degree2DataSet
        cboEdDegree2.DisplayMember = "Description"
        cboEdDegree2.ValueMember = "Value"
        cboEdDegree3.DataSource = _Degree3DataSet
        cboEdDegree3.DisplayMember = "Description"
        cboEdDegree3.ValueMember = "Value"

        ' Each saved code is put back on its own combo. If the code is no longer in the list for
        ' this district, the selection may not come back, and any exception is swallowed.
        Try
            cboEdDegree1.SelectedValue = savesel1
        Catch ex As Exception
        End Try
        Try
            cboEdDegree2.SelectedValue = savesel2
        Catch ex As Exception
        End Try
        Try
            cboEdDegree3.SelectedValue = savesel3
        Catch ex As Exception
        End Try

        ' Dirty gets back the value it had before the refresh, whatever the rebinding did to it.
        Dirty = currdirty
    End Sub

    ''' <summary>
    ''' Same sequence as the degree refresh, for the three program combos, using
    ''' PERPAY.M_PROGRAM_GRAD, _requestedProgram and _ProgramGradDictionary.
    ''' </summary>
    Private Sub mnuRefreshProgram_Click(sender As System.Object, e As System.EventArgs) Handles mnuRefreshProgram.Click
        ' save current selection values
        Dim savesel1 As String = ""
        Dim savesel2 As String = ""
        Dim savesel3 As String = ""
        Try
            savesel1 = cboEdProgram1.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            savesel2 = cboEdProgram2.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            savesel3 = cboEdProgram3.SelectedValue.ToString
        Catch ex As Exception

        End Try

        ' Saved before the busy wait so that it reflects the state at the moment the menu item was
        ' chosen.
        Dim currdirty As Boolean = Dirty
        Do While __XDSBusy
            Application.DoEvents()
        Loop

        __XDSBusy = True
        TELTANORSystem.TELTANORNetBase.TELTANORGlobal.RegisterXDSCallBack(_XDSCB)
        ADDMF("PERPAY.M_PROGRAM_GRAD", " ")
        _requestedProgram = True
        _masterfilesReceived = False
        Application.DoEvents()
        GetRequestedMF()
        ' The same handshake as the degree refresh. The rows below are read from
        ' _ProgramGradDictionary only after this wait ends.
        Do While Not _masterfilesReceived
            Application.DoEvents()
        Loop

        _ProgramDataSet.Clear()

        If Not _ProgramColumnsAdded Then
            _ProgramDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _ProgramDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _ProgramColumnsAdded = True
        End If

        Dim newprogramrow As DataRow = _ProgramDataSet.NewRow
        newprogramrow("Value") = ""
        newprogramrow("Description") = "       "
        _ProgramDataSet.Rows.Add(newprogramrow)

        Dim programrow As M_PROGRAM_GRAD = New M_PROGRAM_GRAD
        ' Entries are cast to M_PROGRAM_GRAD and filtered on the trimmed Dist in the same way, so
        ' programs from other districts never reach the combos.
        For Each program As KeyValuePair(Of String, IMasterfileRetriever) In _ProgramGradDictionary
            programrow = CType(program.Value, M_PROGRAM_GRAD)
            If CurrentDistrict = programrow.Dist.ToString.Trim Then
                newprogramrow = _ProgramDataSet.NewRow
                newprogramrow("Value") = programrow.Code
                newprogramrow("Description") = programrow.Code & " - " & programrow.Name
                _ProgramDataSet.Rows.Add(newprogramrow)
            End If
        Next

        Dim sortcolumn As String = ""
        Dim sortdirection As String = ""
        Dim sortString As String = ""
        sortcolumn = "Description"
        sortdirection = " ASC"
        sortString = "{0} {1}"

        Try
            _ProgramDataSet.DefaultView.Sort = String.Format(sortString, sortcolumn, sortdirection)
        Catch ex As Exception
        End Try

        ' Each copy is taken after the blank row and all matching rows are in place, so all three
        ' program combos start with identical lists.
        _Program2DataSet = _ProgramDataSet.Copy
        Try
            _Program2DataSet.DefaultView.Sort = String.Format(sortString, sortcolumn, sortdirection)
        Catch ex As Exception
        End Try

        _Program3DataSet = _ProgramDataSet.Copy
        Try
            _Program3DataSet.DefaultView.Sort = String.Format(sortString, sortcolumn, sortdirection)
        Catch ex As Exception
        End Try


        cboEdProgram1.DataSource = _ProgramDataSet
        cboEdProgram1.DisplayMember = "Description"
        cboEdProgram1.ValueMember = "Value"
        cboEdProgram2.DataSource = _Program2DataSet
        cboEdProgram2.DisplayMember = "Description"
        cboEdProgram2.ValueMember = "Value"
        cboEdProgram3.DataSource = _Program3DataSet
        cboEdProgram3.DisplayMember = "Description"
        cboEdProgram3.ValueMember = "Value"

        ' A program code that was selected before and is still present after the refresh is
        ' selected again. Otherwise the failure is ignored.
        Try
            cboEdProgram1.SelectedValue = savesel1
        Catch ex As Exception
        End Try
        Try
            cboEdProgram2.SelectedValue = savesel2
        Catch ex As Exception
        End Try
        Try
            cboEdProgram3.SelectedValue = savesel3
        Catch ex As Exception
        End Try

        Dirty = currdirty

    End Sub

    ''' <summary>
    ''' Subject refresh works like the other handlers but serves six combos, so six selections are
    ''' saved and six table copies are made.
    ''' </summary>
    Private Sub mnuRefreshSubjectCodes_Click(sender As System.Object, e As System.EventArgs) Handles mnuRefreshSubjectCodes.Click
        ' save current selection values
        Dim savesel1 As String = ""
        Dim savesel2 As String = ""
        Dim savesel3 As String = ""
        Dim savesel4 As String = ""
        Dim savesel5 As String = ""
        Dim savesel6 As String = ""

        ' A combo without a selection leaves its saved value as "", which later matches the blank
        ' row.
        Try
            savesel1 = cboSubject1.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            savesel2 = cboSubject2.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            savesel3 = cboSubject3.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            savesel4 = cboSubject4.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            savesel5 = cboSubject5.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            savesel6 = cboSubject6.SelectedValue.ToString
        Catch ex As Exception

        End Try

        Dim currdirty As Boolean = Dirty
        Do While __XDSBusy
            Application.DoEvents()
        Loop

        __XDSBusy = True
        TELTANORSystem.TELTANORNetBase.TELTANORGlobal.RegisterXDSCallBack(_XDSCB)
        ADDMF("PERPAY.M_SUBJECT", " ")
        _requestedSubject = True
        _masterfilesReceived = False
        Application.DoEvents()
        GetRequestedMF()
        Do While Not _masterfilesReceived
            Application.DoEvents()
        Loop

        _SubjectDataSet.Clear()

        If Not _SubjectColumnsAdded Then
            _SubjectDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _SubjectDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _SubjectColumnsAdded = True
        End If

        Dim newsubjectrow As DataRow = _SubjectDataSet.NewRow
        newsubjectrow("Value") = ""
        newsubjectrow("Description") = "       "
        _SubjectDataSet.Rows.Add(newsubjectrow)

        ' Integer.TryParse writes into tmpnum, but the rows are still built from the Code string
        ' as it stands.
        Dim subjectrow As M_SUBJECT = New M_SUBJECT
        Dim tmpnum As Integer
        For Each subject As KeyValuePair(Of String, IMasterfileRetriever) In _SubjectDictionary
            subjectrow = CType(subject.Value, M_SUBJECT)
            ' The district filter is the same trimmed Dist comparison used for degrees and
            ' programs.
            If CurrentDistrict = subjectrow.Dist.ToString.Trim Then
                Integer.TryParse(subjectrow.Code, tmpnum)
                newsubjectrow = _SubjectDataSet.NewRow

                newsubjectrow("Value") = subjectrow.Code
                newsubjectrow("Description") = subjectrow.Code & " - " & subjectrow.Name
                _SubjectDataSet.Rows.Add(newsubjectrow)
            End If
        Next

        Dim sortcolumn As String = ""
        Dim sortdirection As String = ""
        Dim sortString As String = ""
        sortcolumn = "Description"
        sortdirection = " ASC"
        sortString = "{0} {1}"

        Try
            _SubjectDataSet.DefaultView.Sort = String.Format(sortString, sortcolumn, sortdirection)
        Catch ex As Exception
        End Try

        ' Five copies of the base table are made so that each of the six subject combos is bound
        ' to its own table and keeps its own selection.
        _Subject2DataSet = _SubjectDataSet.Copy
        Try
            _Subject2DataSet.DefaultView.Sort = String.Format(sortString, sortcolumn, sortdirection)
        Catch ex As Exception
        End Try

        _Subject3DataSet = _SubjectDataSet.Copy
        Try
            _Subject3DataSet.DefaultView.Sort = String.Format(sortString, sortcolumn, sortdirection)
        Catch ex As Exception
        End Try

        _Subject4DataSet = _SubjectDataSet.Copy
        Try
            _Subject4DataSet.DefaultView.Sort = String.Format(sortString, sortcolumn, sortdirection)
        Catch ex As Exception
        End Try

        _Subject5DataSet = _SubjectDataSet.Copy
        Try
            _Subject5DataSet.DefaultView.Sort = String.Format(sortString, sortcolumn, sortdirection)
        Catch ex As Exception
        End Try

        _Subject6DataSet = _SubjectDataSet.Copy
        Try
            _Subject6DataSet.DefaultView.Sort = String.Format(sortString, sortcolumn, sortdirection)
        Catch ex As Exception
        End Try

        ' The base table goes to cboSubject1 and copies go to cboSubject2 through cboSubject6. All
        ' six show Description and return the code as SelectedValue.
        cboSubject1.DataSource = _SubjectDataSet
        cboSubject1.DisplayMember = "Description"
        cboSubject1.ValueMember = "Value"
        cboSubject2.DataSource = _Subject2DataSet
        cboSubject2.DisplayMember = "Description"
        cboSubject2.ValueMember = "Value"
        cboSubject3.DataSource = _Subject3DataSet
        cboSubject3.DisplayMember = "Description"
        cboSubject3.ValueMember = "Value"
        cboSubject4.DataSource = _Subject4DataSet
        cboSubject4.DisplayMember = "Description"
        cboSubject4.ValueMember = "Value"
        cboSubject5.DataSource = _Subject5DataSet
        cboSubject5.DisplayMember = "Description"
        cboSubject5.ValueMember = "Value"
        cboSubject6.DataSource = _Subject6DataSet
        cboSubject6.DisplayMember = "Description"
        cboSubject6.ValueMember = "Value"

        Try
            cboSubject1.SelectedValue = savesel1
        Catch ex As Exception
        End Try
        Try
            cboSubject2.SelectedValue = savesel2
        Catch ex As Exception
        End Try
        Try
            cboSubject3.SelectedValue = savesel3
        Catch ex As Exception
        End Try
        Try
            cboSubject4.SelectedValue = savesel4
        Catch ex As Exception
        End Try
        Try
            cboSubject5.SelectedValue = savesel5
        Catch ex As Exception
        End Try
        Try
            cboSubject6.SelectedValue = savesel6
        Catch ex As Exception
        End Try
        ' Puts back the Dirty value captured before the subject lists were rebuilt.
        Dirty = currdirty
    End Sub

    ''' <summary>
    ''' Skill refresh repeats the pattern for three combos, using PERPAY.M_SKILL_CODE,
    ''' _requestedSkills and _SkillDictionary.
    ''' </summary>
    Private Sub mnuRefreshSkillCodes_Click(sender As System.Object, e As System.EventArgs) Handles mnuRefreshSkillCodes.Click
        ' save current selection values
        Dim savesel1 As String = ""
        Dim savesel2 As String = ""
        Dim savesel3 As String = ""
        Try
            savesel1 = cboSkills1.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            savesel2 = cboSkills2.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            savesel3 = cboSkills3.SelectedValue.ToString
        Catch ex As Exception

        End Try

        Dim currdirty As Boolean = Dirty
        Do While __XDSBusy
            Application.DoEvents()
        Loop

        __XDSBusy = True
        TELTANORSystem.TELTANORNetBase.TELTANORGlobal.RegisterXDSCallBack(_XDSCB)
        ' Queues only the skill code masterfile and marks it as requested before GetRequestedMF
        ' runs.
        ADDMF("PERPAY.M_SKILL_CODE", " ")
        _requestedSkills = True
        _masterfilesReceived = False
        Application.DoEvents()
        GetRequestedMF()
        Do While Not _masterfilesReceived
            Application.DoEvents()
        Loop

        _SkillsDataSet.Clear()

        If Not _SkillsColumnsAdded Then
            _SkillsDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _SkillsDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _SkillsColumnsAdded = True
        End If

        Dim newskillsrow As DataRow = _SkillsDataSet.NewRow
        newskillsrow("Value") = ""
        newskillsrow("Description") = "       "
        _SkillsDataSet.Rows.Add(newskillsrow)

        Dim skillsrow As M_SKILL_CODE = New M_SKILL_CODE
        ' Entries are cast to M_SKILL_CODE and kept only when their trimmed Dist equals
        ' CurrentDistrict. Their code and name are joined with " - " for display.
        For Each skills As KeyValuePair(Of String, IMasterfileRetriever) In _SkillDictionary
            skillsrow = CType(skills.Value, M_SKILL_CODE)
            If CurrentDistrict = skillsrow.Dist.ToString.Trim Then
                newskillsrow = _SkillsDataSet.NewRow
                newskillsrow("Value") = skillsrow.Code
                newskillsrow("Description") = skillsrow.Code & " - " & skillsrow.Name
                _SkillsDataSet.Rows.Add(newskillsrow)
            End If
        Next

        Dim sortcolumn As String = ""
        Dim sortdirection As String = ""
        Dim sortString As String = ""
        sortcolumn = "Description"
        sortdirection = " ASC"
        sortString = "{0} {1}"

        Try
            _SkillsDataSet.DefaultView.Sort = String.Format(sortString, sortcolumn, sortdirection)
        Catch ex As Exception
        End Try

        ' The second and third skill combos get their own copies with the sort reapplied, for the
        ' same reason as the degree lists.
        _Skills2DataSet = _SkillsDataSet.Copy
        Try
            _Skills2DataSet.DefaultView.Sort = String.Format(sortString, sortcolumn, sortdirection)
        Catch ex As Exception
        End Try

        _Skills3DataSet = _SkillsDataSet.Copy
        Try
            _Skills3DataSet.DefaultView.Sort = String.Format(sortString, sortcolumn, sortdirection)
        Catch ex As Exception
        End Try


        cboSkills1.DataSource = _SkillsDataSet
        cboSkills1.DisplayMember = "Description"
        cboSkills1.ValueMember = "Value"
        cboSkills2.DataSource = _Skills2DataSet
        cboSkills2.DisplayMember = "Description"
        cboSkills2.ValueMember = "Value"
        cboSkills3.DataSource = _Skills3DataSet
        cboSkills3.DisplayMember = "Description"
        cboSkills3.ValueMember = "Value"

        Try
            cboSkills1.SelectedValue = savesel1
        Catch ex As Exception
        End Try
        Try
            cboSkills2.SelectedValue = savesel2
        Catch ex As Exception
        End Try
        Try
            cboSkills3.SelectedValue = savesel3
        Catch ex As Exception
        End Try

        ' Dirty goes back to its captured value, so a refresh alone never changes whether the form
        ' counts as edited.
        Dirty = currdirty
    End Sub

End Class
