' Refreshes the form's lookup combo boxes for subject, skill and test codes, and reloads the
' position sibling list from the main form's grid. Each refresh handler follows the same path. It
' saves each combo's current value, fetches fresh records and rebuilds one Value/Description table
' that starts with a blank row. It then sorts that table by Description, gives every further combo
' its own copy, rebinds, restores the saved values and puts Dirty back as it was. Subject and
' skill data come through the XDS proxy, guarded by the shared __XDSBusy flag and polled via
' _masterfilesReceived; test codes come from a direct server call that is followed by reading
' _TestCodes.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.Utilities
Imports TELTANORSystem.TELTANORNetControls
Imports TELTANORSystem.Databases
Imports ComboBox = TELTANORSystem.TELTANORNetControls.EnhancedComboBox
Imports Scripting
Imports System.ComponentModel


Partial Public Class frmDAPMF
    Inherits Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Rebuilds the six subject combos from the subject masterfile entries of the current district,
    ''' then tries to put each combo back on the code it showed before.
    ''' </summary>
    Private Sub mnuRefreshSubjectCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefreshSubjectCodes.Click
        Dim sc1 As String = "", sc2 As String = "", sc3 As String = "", sc4 As String = "", sc5 As String = "", sc6 As String = ""
        ' A combo with no selection returns Nothing from SelectedValue, so ToString throws and the
        ' exception is swallowed, leaving that saved code as the empty string; the empty string
        ' later matches the blank row's Value.
        Try
            sc1 = Me.cboSubject1.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            sc2 = Me.cboSubject2.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            sc3 = Me.cboSubject3.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            sc4 = Me.cboSubject4.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            sc5 = Me.cboSubject5.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            sc6 = Me.cboSubject6.SelectedValue.ToString
        Catch ex As Exception

        End Try
        ' Dirty is captured before any rebinding so that the rebinding and reselection below leave
        ' the form's dirty state as it was before the refresh.
        Dim myDir As Boolean = Me.Dirty

        ' Waits, while still pumping UI messages, until no other XDS request is in progress, then
        ' claims the channel by setting __XDSBusy.
        While __XDSBusy
            Application.DoEvents()
        End While
        __XDSBusy = True

        'The call to RegisterXDSCallBack must come before the call to ADDMF
        TELTANORGlobal.RegisterXDSCallBack(_XDSCB)
        QSSXDSProxy.ADDMF("PERPAY.M_SUBJECT", " ")
        _requestedSubject = True

        ' Reset before the request is issued so the wait loop below cannot be satisfied by a True
        ' left over from an earlier request.
        _masterfilesReceived = False
        Application.DoEvents()
        QSSXDSProxy.GetRequestedMF()

        ' Blocks here, still processing messages, until code outside this method sets
        ' _masterfilesReceived; _SubjectDictionary is only read after this point.
        While Not _masterfilesReceived
            Application.DoEvents()
        End While

        ' Clear drops the rows but keeps the columns, and the flag stops a second refresh from
        ' adding Value and Description again, which Columns.Add would reject as duplicate names.
        _SubjectDataSet.Clear()
        If (_SubjectColumnsAdded = False) Then
            _SubjectDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _SubjectDataSet.Columns.Add("Description", Type.GetType("System.String"))

            _SubjectColumnsAdded = True
        End If
        Dim datarow As DataRow
        ' The blank first row gives every combo an empty choice, and its empty Value is what an
        ' unselected combo's saved code matches when selections are restored.
        datarow = _SubjectDataSet.NewRow
        datarow.Item("Value") = ""
        datarow.Item("Description") = "       "
        _SubjectDataSet.Rows.Add(datarow)
        Dim mySubject As PERPAY.M_SUBJECT
        mySubject = New PERPAY.M_SUBJECT
        Dim subV As KeyValuePair(Of String, IMasterfileRetriever)
        ' Only entries whose trimmed Dist equals CurrentDistrict are listed; for example, code 12
        ' named Art becomes a row with Value 12 and Description '12 - Art'.
        For Each subV In _SubjectDictionary
            mySubject = CType(subV.Value, PERPAY.M_SUBJECT)
            If CurrentDistrict = mySubject.Dist.ToString.Trim Then
                Dim subjV As Integer
                Integer.TryParse(mySubject.Code, subjV)
                datarow = _SubjectDataSet.NewRow
                datarow.Item("Value") = mySubject.Code
                datarow.Item("Description") = mySubject.Code + " - " + mySubject.Name
                _SubjectDataSet.Rows.Add(datarow)
            End If

        Next
        Dim ColumnName As String = ""
        Dim sortDir As String = ""
        Dim sortString As String = ""
        ColumnName = "Description"
        sortDir = " ASC"
        ' With these parts the sort expression is 'Description  ASC' (the leading space in sortDir
        ' gives two spaces), ordering the rows by their displayed text.
        sortString = "{0} {1}"
        Try
            Me._SubjectDataSet.DefaultView.Sort = String.Format(sortString, ColumnName, sortDir)
        Catch ex As Exception

        End Try

        ' Each further combo gets its own Copy of the table rather than the same object, because
        ' combos bound to one source share its current position and would change selection
        ' together; each copy's DefaultView gets its sort set separately.
        _Subject2DataSet = _SubjectDataSet.Copy
        Try
            Me._Subject2DataSet.DefaultView.Sort = String.Format(sortString, ColumnName, sortDir)
        Catch ex As Exception

        End Try
        _Subject3DataSet = _SubjectDataSet.Copy
        Try
            Me._Subject3DataSet.DefaultView.Sort = String.Format(sortString, ColumnName, sortDir)
        Catch ex As Exception

        End Try
        _Subject4DataSet = _SubjectDataSet.Copy
        Try
            Me._Subject4DataSet.DefaultView.Sort = String.Format(sortString, ColumnName, sortDir)
        Catch ex As Exception

        End Try
        _Subject5DataSet = _SubjectDataSet.Copy
        Try
            Me._Subject5DataSet.DefaultView.Sort = String.Format(sortString, ColumnName, sortDir)
        Catch ex As Exception

        End Try
        _Subject6DataSet = _SubjectDataSet.Copy
        Try
            Me._Subject6DataSet.DefaultView.Sort = String.Format(sortString, ColumnName, sortDir)
        Catch ex As Exception

        End Try

        ' Rebinding replaces each combo's items and selection, which is why the codes were saved
        ' before the fetch.
        Me.cboSubject1.DataSource = _SubjectDataSet
        Me.cboSubject1.DisplayMember = "Description"
        Me.cboSubject1.ValueMember = "Value"

        modGlobal.SetDroppedWidth(Me.cboSubject1, "Description")

        Me.cboSubject2.DataSource = _Subject2DataSet
        Me.cboSubject2.DisplayMember = "Description"
        Me.cboSubject2.ValueMember = "Value"

        modGlobal.SetDroppedWidth(Me.cboSubject2, "Description")

        Me.cboSubject3.DataSource = _Subject3DataSet
        Me.cboSubject3.DisplayMember = "Description"
        Me.cboSubject3.ValueMember = "Value"

        modGlobal.SetDroppedWidth(Me.cboSubject3, "Description")

        Me.cboSubject4.DataSource = _Subject4DataSet
        Me.cboSubject4.DisplayMember = "Description"
        Me.cboSubject4.ValueMember = "Value"

        modGlobal.SetDroppedWidth(Me.cboSubject4, "Description")

        Me.cboSubject5.DataSource = _Subject5DataSet
        Me.cboSubject5.DisplayMember = "Description"
        Me.cboSubject5.ValueMember = "Value"

        modGlobal.SetDroppedWidth(Me.cboSubject5, "Description")

        Me.cboSubject6.DataSource = _Subject6DataSet
        Me.cboSubject6.DisplayMember = "Description"
        Me.cboSubject6.ValueMember = "Value"

        modGlobal.SetDroppedWidth(Me.cboSubject6, "Description")
        ' Restores each saved code in its own Try so that a failure on one combo does not stop the
        ' remaining combos from being restored.
        Try
            Me.cboSubject1.SelectedValue = sc1
        Catch ex As Exception

        End Try
        Try
            Me.cboSubject2.SelectedValue = sc2
        Catch ex As Exception

        End Try
        Try
            Me.cboSubject3.SelectedValue = sc3
        Catch ex As Exception

        End Try
        Try
            Me.cboSubject4.SelectedValue = sc4
        Catch ex As Exception

        End Try
        Try
            Me.cboSubject5.SelectedValue = sc5
        Catch ex As Exception

        End Try
        Try
            Me.cboSubject6.SelectedValue = sc6
        Catch ex As Exception

        End Try
        ' Puts back the dirty state captured above, then EnableDisableFields runs with the rebuilt
        ' lists already bound.
        Dirty = myDir
        EnableDisableFields()


    End Sub

    ''' <summary>
    ''' Same sequence as the subject refresh, applied to the three skill combos and fed from
    ''' _SkillDictionary.
    ''' </summary>
    Private Sub mnuRefreshSkillCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefreshSkillCodes.Click
        Dim sc1 As String = "", sc2 As String = "", sc3 As String = ""
        Try
            sc1 = Me.cboSkills1.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            sc2 = Me.cboSkills2.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            sc3 = Me.cboSkills3.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Dim myDir As Boolean = Me.Dirty

        While __XDSBusy
            Application.DoEvents()
        End While
        __XDSBusy = True

        'The call to RegisterXDSCallBack must come before the call to ADDMF
        TELTANORGlobal.RegisterXDSCallBack(_XDSCB)
        QSSXDSProxy.ADDMF("PERPAY.M_SKILL_CODE", " ")
        _requestedSkills = True

        ' As for subjects, the received flag is cleared before GetRequestedMF so the wait only
        ' ends on a fresh arrival.
        _masterfilesReceived = False
        Application.DoEvents()
        QSSXDSProxy.GetRequestedMF()

        While Not _masterfilesReceived
            Application.DoEvents()
        End While

        ' Rows are cleared on every refresh, while the column flag keeps Value and Description
        ' from being added twice.
        _SkillsDataSet.Clear()

        If (_SkillsColumnsAdded = False) Then
            _SkillsDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _SkillsDataSet.Columns.Add("Description", Type.GetType("System.String"))

            _SkillsColumnsAdded = True
        End If
        Dim datarow As DataRow
        datarow = _SkillsDataSet.NewRow
        datarow.Item("Value") = ""
        datarow.Item("Description") = "       "
        _SkillsDataSet.Rows.Add(datarow)
        Dim mySkill As PERPAY.M_SKILL_CODE
        mySkill = New PERPAY.M_SKILL_CODE
        Dim subV As KeyValuePair(Of String, IMasterfileRetriever)
        ' Skill entries are filtered on the trimmed Dist matching CurrentDistrict; Value holds the
        ' bare code and Description joins the code and name with ' - '.
        For Each subV In _SkillDictionary
            mySkill = CType(subV.Value, PERPAY.M_SKILL_CODE)
            If CurrentDistrict = mySkill.Dist.ToString.Trim Then
                datarow = _SkillsDataSet.NewRow
                datarow.Item("Value") = mySkill.Code
                datarow.Item("Description") = mySkill.Code + " - " + mySkill.Name
                _SkillsDataSet.Rows.Add(datarow)
            End If

        Next
        Dim ColumnName As String = ""
        Dim sortDir As String = ""
        Dim sortString As String = ""
        ColumnName = "Description"
        sortDir = " ASC"
        sortString = "{0} {1}"
        Try
            Me._SkillsDataSet.DefaultView.Sort = String.Format(sortString, ColumnName, sortDir)
        Catch ex As Exception

        End Try

        ' Two copies serve the second and third skill combos so each keeps its own selection
        ' independent of the first.
        _Skills2DataSet = _SkillsDataSet.Copy
        Try
            Me._Skills2DataSet.DefaultView.Sort = String.Format(sortString, ColumnName, sortDir)
        Catch ex As Exception

        End Try
        _Skills3DataSet = _SkillsDataSet.Copy
        Try
            Me._Skills3DataSet.DefaultView.Sort = String.Format(sortString, ColumnName, sortDir)
        Catch ex As Exception

        End Try

        Me.cboSkills1.DataSource = _SkillsDataSet
        Me.cboSkills1.DisplayMember = "Description"
        Me.cboSkills1.ValueMember = "Value"

        modGlobal.SetDroppedWidth(Me.cboSkills1, "Description")

        Me.cboSkills2.DataSource = _Skills2DataSet
        Me.cboSkills2.DisplayMember = "Description"
        Me.cboSkills2.ValueMember = "Value"

        modGlobal.SetDroppedWidth(Me.cboSkills2, "Description")

        Me.cboSkills3.DataSource = _Skills3DataSet
        Me.cboSkills3.DisplayMember = "Description"
        Me.cboSkills3.ValueMember = "Value"

        modGlobal.SetDroppedWidth(Me.cboSkills3, "Description")


        ' Saved skill codes go back one combo at a time, each in its own Try so one failure does
        ' not skip the others.
        Try
            Me.cboSkills1.SelectedValue = sc1
        Catch ex As Exception

        End Try
        Try
            Me.cboSkills2.SelectedValue = sc2
        Catch ex As Exception

        End Try
        Try
            Me.cboSkills3.SelectedValue = sc3
        Catch ex As Exception

        End Try
        Dirty = myDir
        EnableDisableFields()

    End Sub

    ''' <summary>
    ''' Refreshes the six test combos; unlike the subject and skill handlers it uses neither the XDS
    ''' proxy nor __XDSBusy, but calls the server directly for the current district and then reads
    ''' _TestCodes.
    ''' </summary>
    Private Sub mnuRefreshTestMasterCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefreshTestMasterCodes.Click
        Dim sc1 As String = "", sc2 As String = "", sc3 As String = "", sc4 As String = "", sc5 As String = "", sc6 As String = ""
        Try
            sc1 = Me.cboTest1.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            sc2 = Me.cboTest2.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            sc3 = Me.cboTest3.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            sc4 = Me.cboTest4.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            sc5 = Me.cboTest5.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            sc6 = Me.cboTest6.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Dim myDir As Boolean = Me.Dirty
        ' Runs before the table is rebuilt, and there is no wait loop afterwards; _TestCodes is
        ' read straight after this call returns.
        GlobalServerCalls.GetTestMasterRecords(EntryPoint._MySocketProxy, CurrentDistrict)

        _TestInfoDataSet.Clear()
        If (_TestInfoColumnsAdded = False) Then
            _TestInfoDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _TestInfoDataSet.Columns.Add("Description", Type.GetType("System.String"))

            _TestInfoColumnsAdded = True
        End If
        Dim datarow As DataRow
        datarow = _TestInfoDataSet.NewRow
        datarow.Item("Value") = ""
        datarow.Item("Description") = "       "
        _TestInfoDataSet.Rows.Add(datarow)

        ' When _TestCodes is Nothing only the blank row remains, so every test combo offers just
        ' the empty choice; otherwise indexes 0 through UBound each add one row, and no district
        ' filter is applied here.
        If Not IsNothing(_TestCodes) Then
            Dim testi As Integer = 0
            For testi = 0 To UBound(_TestCodes)
                datarow = _TestInfoDataSet.NewRow
                datarow.Item("Value") = _TestCodes(testi).Code
                datarow.Item("Description") = _TestCodes(testi).Code + " - " + _TestCodes(testi).Name
                _TestInfoDataSet.Rows.Add(datarow)
            Next

        End If
        Dim ColumnName As String = ""
        Dim sortDir As String = ""
        Dim sortString As String = ""
        ColumnName = "Description"
        sortDir = " ASC"
        sortString = "{0} {1}"
        Try
            Me._TestInfoDataSet.DefaultView.Sort = String.Format(sortString, ColumnName, sortDir)
        Catch ex As Exception

        End Try

        ' Five copies of the table, one per remaining test combo, each sorted on its own
        ' DefaultView so the combos select independently.
        _TestInfo2DataSet = _TestInfoDataSet.Copy
        Try
            Me._TestInfo2DataSet.DefaultView.Sort = String.Format(sortString, ColumnName, sortDir)
        Catch ex As Exception

        End Try
        _TestInfo3DataSet = _TestInfoDataSet.Copy
        Try
            Me._TestInfo3DataSet.DefaultView.Sort = String.Format(sortString, ColumnName, sortDir)
        Catch ex As Exception

        End Try
        _TestInfo4DataSet = _TestInfoDataSet.Copy
        Try
            Me._TestInfo4DataSet.DefaultView.Sort = String.Format(sortString, ColumnName, sortDir)
        Catch ex As Exception

        End Try
        _TestInfo5DataSet = _TestInfoDataSet.Copy
        Try
            Me._TestInfo5DataSet.DefaultView.Sort = String.Format(sortString, ColumnName, sortDir)
        Catch ex As Exception

        End Try
        _TestInfo6DataSet = _TestInfoDataSet.Copy
        Try
            Me._TestInfo6DataSet.DefaultView.Sort = String.Format(sortString, ColumnName, sortDir)
        Catch ex As Exception

        End Try

        Me.cboTest1.DataSource = _TestInfoDataSet
        Me.cboTest1.DisplayMember = "Description"
        Me.cboTest1.ValueMember = "Value"

        modGlobal.SetDroppedWidth(Me.cboTest1, "Description")

        Me.cboTest2.DataSource = _TestInfo2DataSet
        Me.cboTest2.DisplayMember = "Description"
        Me.cboTest2.ValueMember = "Value"

        modGlobal.SetDroppedWidth(Me.cboTest2, "Description")

        Me.cboTest3.DataSource = _TestInfo3DataSet
        Me.cboTest3.DisplayMember = "Description"
        Me.cboTest3.ValueMember = "Value"

        modGlobal.SetDroppedWidth(Me.cboTest3, "Description")

        Me.cboTest4.DataSource = _TestInfo4DataSet
        Me.cboTest4.DisplayMember = "Description"
        Me.cboTest4.ValueMember = "Value"

        modGlobal.SetDroppedWidth(Me.cboTest4, "Description")

        Me.cboTest5.DataSource = _TestInfo5DataSet
        Me.cboTest5.DisplayMember = "Description"
        Me.cboTest5.ValueMember = "Value"

        modGlobal.SetDroppedWidth(Me.cboTest5, "Description")

        Me.cboTest6.DataSource = _TestInfo6DataSet
        Me.cboTest6.DisplayMember = "Description"
        Me.cboTest6.ValueMember = "Value"

        modGlobal.SetDroppedWidth(Me.cboTest6, "Description")


        ' Each test combo's saved code is restored inside its own Try, so one failed assignment
        ' leaves the later combos unaffected.
        Try

            Me.cboTest1.SelectedValue = sc1

        Catch ex As Exception

        End Try
        Try
            Me.cboTest2.SelectedValue = sc2
        Catch ex As Exception

        End Try
        Try
            Me.cboTest3.SelectedValue = sc3
        Catch ex As Exception

        End Try
        Try
            Me.cboTest4.SelectedValue = sc4
        Catch ex As Exception

        End Try
        Try
            Me.cboTest5.SelectedValue = sc5
        Catch ex As Exception

        End Try
        Try
            Me.cboTest6.SelectedValue = sc6

        Catch ex As Exception

        End Try
        ' Restores the dirty state taken before the server call, then refreshes which fields are
        ' enabled.
        Dirty = myDir
        EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Reloads the position sibling list. This is allowed only in Inspect mode; in any other mode a
    ''' message is shown and nothing is reloaded.
    ''' </summary>
    Private Sub mnuSortPositionList_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles mnuSortPositionList.Click

        If _Mode <> TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE Then
            DisplayMessage("Reloading the 'Select Position' list can only be done in Inspect mode")
            Exit Sub
        End If

        Me.GetMySiblings()

    End Sub
    ''' <summary>
    ''' Reports whether the main form's grid has a Location column at index 4. It returns True when
    ''' the grid has at least five columns and column 4's header is exactly 'Location', and False
    ''' when that header differs. With four or fewer columns, or if reading the grid throws, no
    ''' Return runs and the function yields the Boolean default, False.
    ''' </summary>
    Private Function LoadSiblingsWithLocationInfo() As Boolean
        Try
            If EntryPoint._mainForm.qgrdMasterFileData.ColumnCount > 4 Then
                If EntryPoint._mainForm.qgrdMasterFileData.Columns(4).HeaderText = "Location" Then
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Fetches sibling values from the main form's grid and loads them into this form, asking for
    ''' column 4 as well only when LoadSiblingsWithLocationInfo finds the Location column there.
    ''' </summary>
    Private Sub GetMySiblings()
        Try
            GettingMyOwnSiblings = True 'Set to avoid problems when the Locate node feature is
            'determining where to position on the tree.
            If LoadSiblingsWithLocationInfo() Then
                ' Columns 1, 2 and 4 are requested when Location is present; otherwise only
                ' columns 1 and 2 are requested.
                Dim mySiblings() As String = EntryPoint._mainForm.GetAllSiblings(1, 2, 4)
                Me.LoadSiblings(mySiblings, True)
            Else
                Dim mySiblings() As String = EntryPoint._mainForm.GetAllSiblings(1, 2)
                Me.LoadSiblings(mySiblings, True)
            End If
        Catch ex As Exception
        Finally
            ' Cleared in Finally so the flag is reset even when fetching or loading the siblings
            ' throws.
            GettingMyOwnSiblings = False
        End Try
    End Sub


End Class
