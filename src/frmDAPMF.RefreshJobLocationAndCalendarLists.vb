' Menu handlers that reload the lookup lists behind the form's combo boxes: job codes, job
' categories, locations, work calendars, experience, contract types and seniority classes. Each
' list handler follows one sequence. It saves the combo's selected value and the form's Dirty
' flag, fetches fresh records and empties the bound table. It then adds a blank row and one "code
' - name" row per record, sorts by Description, rebinds, reselects the saved value, restores Dirty
' and calls EnableDisableFields. The contract type and seniority handlers get their records
' through an XDS request instead, waiting on the shared __XDSBusy and _masterfilesReceived flags
' while pumping messages. The experience list feeds four combos through separate copies of one
' table.
Option Strict On

Imports TELTANORSystem.GUI
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Databases

Partial Public Class frmDAPMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region " Code for Changing Values in Combos "

    Private Sub mnuRefreshJobCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuRefreshJobCodes.Click

        Dim strSelected As String = ""
        Dim saveDirty As Boolean
        Dim drCurr As DataRow
        Dim strSort As String, strSortOrder As String, strSortTemplate As String

        Try
            ' SelectedValue is Nothing when nothing is selected, so ToString throws; the empty
            ' Catch leaves strSelected as "", which later reselects the blank row.
            strSelected = Me.cboJobCode.SelectedValue.ToString
        Catch exNC As Exception
        End Try

        ' Rebinding and reselecting below change the combo's selection; saving Dirty here and
        ' writing it back at the end keeps the flag as it was before the refresh.
        saveDirty = Me.Dirty

        ' The return value is not kept; the rows below are built from _JobCodes as it stands after
        ' this call.
        GetJobCodeRecords(_MySocketProxy, Me.CurrentDistrict, "")

        ' Clear removes rows but keeps the columns, so the columns are added only once, guarded by
        ' _JobCodeColumnsAdded; adding them twice would throw on the duplicate names.
        Me._JobCodeDataSet.Clear()
        If Not Me._JobCodeColumnsAdded Then
            Me._JobCodeDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
            Me._JobCodeDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
            Me._JobCodeDataSet.Columns.Add("Category", System.Type.GetType("System.String"))
            Me._JobCodeDataSet.Columns.Add("Name", System.Type.GetType("System.String"))
            Me._JobCodeDataSet.Columns.Add("NameAbbr", System.Type.GetType("System.String"))
            Me._JobCodeColumnsAdded = True
        End If

        ' Blank first row with Value "" so the user can pick no job code, and so a saved empty
        ' selection has a row to match when it is restored.
        drCurr = Me._JobCodeDataSet.NewRow
        drCurr.Item("Value") = ""
        drCurr.Item("Description") = "       "
        drCurr.Item("Category") = ""
        drCurr.Item("Name") = ""
        drCurr.Item("NameAbbr") = ""
        Me._JobCodeDataSet.Rows.Add(drCurr)

        If Not IsNothing(_JobCodes) Then
            Dim intCtr As Integer = 0
            ' UBound gives the last index, so the loop covers every element; a zero-length array
            ' gives -1 and adds no rows.
            Dim intUBound As Integer = UBound(_JobCodes)
            For intCtr = 0 To intUBound
                drCurr = Me._JobCodeDataSet.NewRow
                ' Codes are zero-padded to six digits so text order follows numeric order, e.g.
                ' Code 42 becomes "000042" with Description "000042 - " plus the name; Category is
                ' padded to four digits the same way.
                drCurr.Item("Value") = _JobCodes(intCtr).Code.ToString.PadLeft(6, "0"c)
                drCurr.Item("Description") = _JobCodes(intCtr).Code.ToString.PadLeft(6, "0"c) & " - " & _
                    _JobCodes(intCtr).Name
                drCurr.Item("Category") = _JobCodes(intCtr).Category.ToString.PadLeft(4, "0"c)
                drCurr.Item("Name") = _JobCodes(intCtr).Name
                drCurr.Item("NameAbbr") = _JobCodes(intCtr).NameAbbr
                Me._JobCodeDataSet.Rows.Add(drCurr)
            Next
        End If

        strSort = ""
        strSortOrder = ""
        strSortTemplate = ""
        strSort = "Description"
        strSortOrder = " ASC"
        strSortTemplate = "{0} {1}"
        Try
            ' The format yields "Description  ASC" with two spaces, as strSortOrder starts with
            ' one. A failure to set the sort is swallowed and the rows stay in insertion order.
            Me._JobCodeDataSet.DefaultView.Sort = String.Format(strSortTemplate, strSort, strSortOrder)
        Catch exSort As Exception
        End Try
        ' Binding to the table makes the combo show its DefaultView, so the sort set above is what
        ' the user sees.
        Me.cboJobCode.DataSource = Me._JobCodeDataSet
        Me.cboJobCode.DisplayMember = "Description"
        Me.cboJobCode.ValueMember = "Value"
        SetDroppedWidth(Me.cboJobCode, "Description", 0, False)

        Try
            ' If the saved code is no longer in the list, the combo ends up with no selection
            ' rather than keeping a stale value; any exception is ignored.
            Me.cboJobCode.SelectedValue = strSelected
        Catch exNC As Exception
        End Try

        Me.Dirty = saveDirty
        ' Called after Dirty is restored so field enabling is decided from the pre-refresh state.
        EnableDisableFields()

    End Sub

    Private Sub mnuRefreshJobCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuRefreshJobCat.Click

        Dim strSelected As String = ""
        Dim saveDirty As Boolean
        Dim drCurr As DataRow
        Dim strSort As String, strSortOrder As String, strSortTemplate As String

        Try
            ' Same capture of the current selection as the job code handler; a missing selection
            ' leaves strSelected empty.
            strSelected = Me.cboCategory.SelectedValue.ToString
        Catch exNC As Exception
        End Try

        saveDirty = Me.Dirty

        ' Unlike the job code refresh, the fetched records are assigned straight into
        ' _JobCategories before the list is rebuilt.
        _JobCategories = GetJobCategoryRecords(_MySocketProxy, Me.CurrentDistrict, "")

        Me._JobCategoriesDataSet.Clear()
        ' Columns are added once per table lifetime; later refreshes only clear and refill rows.
        If Not Me._JobCategoriesColumnsAdded Then
            Me._JobCategoriesDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
            Me._JobCategoriesDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
            Me._JobCategoriesColumnsAdded = True
        End If

        drCurr = Me._JobCategoriesDataSet.NewRow
        drCurr.Item("Value") = ""
        drCurr.Item("Description") = "       "
        Me._JobCategoriesDataSet.Rows.Add(drCurr)

        If Not IsNothing(_JobCategories) Then
            Dim intCtr As Integer = 0
            Dim intUBound As Integer = UBound(_JobCategories)
            For intCtr = 0 To intUBound
                drCurr = Me._JobCategoriesDataSet.NewRow
                ' Category codes are padded to four digits, e.g. 7 becomes "0007" and the
                ' Description "0007 - " plus the name, which matches the four-digit Category
                ' column built in the job code list.
                drCurr.Item("Value") = _JobCategories(intCtr).Code.ToString.PadLeft(4, "0"c)
                drCurr.Item("Description") = _JobCategories(intCtr).Code.ToString.PadLeft(4, "0"c) & " - " & _
                    _JobCategories(intCtr).Name
                Me._JobCategoriesDataSet.Rows.Add(drCurr)
            Next
        End If

        strSort = ""
        strSortOrder = ""
        strSortTemplate = ""
        strSort = "Description"
        strSortOrder = " ASC"
        strSortTemplate = "{0} {1}"
        Try
            ' The same "Description  ASC" sort as the other lists; an exception here is ignored.
            Me._JobCategoriesDataSet.DefaultView.Sort = String.Format(strSortTemplate, strSort, strSortOrder)
        Catch exSort As Exception
        End Try
        Me.cboCategory.DataSource = Me._JobCategoriesDataSet
        Me.cboCategory.DisplayMember = "Description"
        Me.cboCategory.ValueMember = "Value"
        SetDroppedWidth(Me.cboCategory, "Description", 0, False)

        Try
            ' Restores the previous category when its code still exists in the new rows.
            Me.cboCategory.SelectedValue = strSelected
        Catch exNC As Exception
        End Try

        ' Dirty goes back to its saved value so reloading categories does not mark the record as
        ' edited.
        Me.Dirty = saveDirty
        EnableDisableFields()

    End Sub

    Private Sub mnuRefreshPosition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuRefreshPosition.Click

        ' Position refresh is handed off entirely to PopulateSupPosition. Afterwards the main
        ' form's status bar and this form's message area are both set to empty strings.
        PopulateSupPosition()

        _mainForm.DisplayStatus("")
        Me.DisplayMessage("")

    End Sub

    Private Sub mnuRefreshLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuRefreshLocation.Click

        Dim strSelected As String = ""
        Dim saveDirty As Boolean
        Dim drCurr As DataRow
        Dim strSort As String, strSortOrder As String, strSortTemplate As String

        Try
            strSelected = Me.cboLocation.SelectedValue.ToString
        Catch exNC As Exception
        End Try

        saveDirty = Me.Dirty

        ' As with job codes, the return value is unused and the rows come from _Locations after
        ' the call.
        GetLocationRecords(_MySocketProxy, Me.CurrentDistrict, "")

        Me._LocationDataSet.Clear()
        If Not Me._LocationColumnsAdded Then
            Me._LocationDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
            Me._LocationDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
            Me._LocationColumnsAdded = True
        End If

        drCurr = Me._LocationDataSet.NewRow
        drCurr.Item("Value") = ""
        drCurr.Item("Description") = "       "
        Me._LocationDataSet.Rows.Add(drCurr)

        If Not IsNothing(_Locations) Then
            Dim intCtr As Integer = 0
            Dim intUBound As Integer = UBound(_Locations)
            For intCtr = 0 To intUBound
                drCurr = Me._LocationDataSet.NewRow
                ' Location numbers are padded to four digits, e.g. 15 gives Value "0015" and
                ' Description "0015 - " plus the location name.
                drCurr.Item("Value") = _Locations(intCtr).No.ToString.PadLeft(4, "0"c)
                drCurr.Item("Description") = _Locations(intCtr).No.ToString.PadLeft(4, "0"c) & " - " & _
                    _Locations(intCtr).Name
                Me._LocationDataSet.Rows.Add(drCurr)
            Next
        End If

        strSort = ""
        strSortOrder = ""
        strSortTemplate = ""
        strSort = "Description"
        strSortOrder = " ASC"
        strSortTemplate = "{0} {1}"
        Try
            ' An exception from setting the sort is swallowed, leaving the view unsorted.
            Me._LocationDataSet.DefaultView.Sort = String.Format(strSortTemplate, strSort, strSortOrder)
        Catch exSort As Exception
        End Try
        Me.cboLocation.DataSource = Me._LocationDataSet
        Me.cboLocation.DisplayMember = "Description"
        Me.cboLocation.ValueMember = "Value"
        SetDroppedWidth(Me.cboLocation, "Description", 0, False)

        Try
            ' Reselects the saved location; an absent value leaves no selection.
            Me.cboLocation.SelectedValue = strSelected
        Catch exNC As Exception
        End Try

        Me.Dirty = saveDirty
        EnableDisableFields()

    End Sub

    Private Sub mnuRefreshWorkCalendar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuRefreshWorkCalendar.Click

        Dim strSelected As String = ""
        Dim saveDirty As Boolean
        Dim drCurr As DataRow
        Dim strSort As String, strSortOrder As String, strSortTemplate As String

        Try
            strSelected = Me.cboWorkCalendar.SelectedValue.ToString
        Catch exNC As Exception
        End Try

        saveDirty = Me.Dirty

        ' Unlike the other fetches, this one passes _CurrentYear4Digits rather than "", so the
        ' calendars listed are those returned for the current year.
        GetWorkCalendarRecords(_MySocketProxy, Me.CurrentDistrict, _CurrentYear4Digits)

        Me._WorkCalendarDataSet.Clear()
        ' Besides Value and Description, the table keeps three string columns for months per year,
        ' work days and hours per day, so those figures travel with the selected row.
        If Not Me._WorkCalendarColumnsAdded Then
            Me._WorkCalendarDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
            Me._WorkCalendarDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
            Me._WorkCalendarDataSet.Columns.Add("MonthsYear", System.Type.GetType("System.String"))
            Me._WorkCalendarDataSet.Columns.Add("DaysYear", System.Type.GetType("System.String"))
            Me._WorkCalendarDataSet.Columns.Add("HoursYear", System.Type.GetType("System.String"))
            Me._WorkCalendarColumnsAdded = True
        End If

        ' The blank row carries "0" rather than an empty string in the three figure columns.
        drCurr = Me._WorkCalendarDataSet.NewRow
        drCurr.Item("Value") = ""
        drCurr.Item("Description") = "       "
        drCurr.Item("MonthsYear") = "0"
        drCurr.Item("DaysYear") = "0"
        drCurr.Item("HoursYear") = "0"
        Me._WorkCalendarDataSet.Rows.Add(drCurr)

        If Not IsNothing(_WorkCalendar) Then
            Dim intCtr As Integer = 0
            Dim intUBound As Integer = UBound(_WorkCalendar)
            For intCtr = 0 To intUBound
                drCurr = Me._WorkCalendarDataSet.NewRow
                ' Calendar is used as the Value without padding, unlike the numeric codes in the
                ' other lists.
                drCurr.Item("Value") = _WorkCalendar(intCtr).Calendar
                drCurr.Item("Description") = _WorkCalendar(intCtr).Calendar & " - " & _
                    _WorkCalendar(intCtr).Name
                ' The table's columns are String, so each figure is stored as text.
                drCurr.Item("MonthsYear") = _WorkCalendar(intCtr).MonthsPerYear
                drCurr.Item("DaysYear") = _WorkCalendar(intCtr).WorkDays
                drCurr.Item("HoursYear") = _WorkCalendar(intCtr).HoursPerDay
                Me._WorkCalendarDataSet.Rows.Add(drCurr)
            Next
        End If

        strSort = ""
        strSortOrder = ""
        strSortTemplate = ""
        strSort = "Description"
        strSortOrder = " ASC"
        strSortTemplate = "{0} {1}"
        Try
            ' Same sort as the other lists; a failure is ignored.
            Me._WorkCalendarDataSet.DefaultView.Sort = String.Format(strSortTemplate, strSort, strSortOrder)
        Catch exSort As Exception
        End Try
        Me.cboWorkCalendar.DataSource = Me._WorkCalendarDataSet
        Me.cboWorkCalendar.DisplayMember = "Description"
        Me.cboWorkCalendar.ValueMember = "Value"
        SetDroppedWidth(Me.cboWorkCalendar, "Description", 0, False)

        Try
            ' Restores the previously chosen calendar if it is still present for this year.
            Me.cboWorkCalendar.SelectedValue = strSelected
        Catch exNC As Exception
        End Try

        Me.Dirty = saveDirty
        EnableDisableFields()

    End Sub

    Private Sub mnuRefreshExperience_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuRefreshExperience.Click

        Dim strSelected As String = ""
        Dim strSelected1 As String = ""
        Dim strSelected2 As String = ""
        Dim strSelected3 As String = ""
        Dim saveDirty As Boolean
        Dim drCurr As DataRow
        Dim strSort As String, strSortOrder As String, strSortTemplate As String

        Try
            ' Four combos share the experience list, so each one's current value is saved
            ' separately; any of them may be unset and stay "".
            strSelected = Me.cboExperience.SelectedValue.ToString
        Catch exNC As Exception
        End Try
        Try
            strSelected1 = Me.cboExperience1.SelectedValue.ToString
        Catch exNC As Exception
        End Try
        Try
            strSelected2 = Me.cboExperience2.SelectedValue.ToString
        Catch exNC As Exception
        End Try
        Try
            strSelected3 = Me.cboExperience3.SelectedValue.ToString
        Catch exNC As Exception
        End Try

        saveDirty = Me.Dirty

        ' The return value is not used; rows come from _Experience after the call.
        GetExperienceRecords(_MySocketProxy, Me.CurrentDistrict, "")

        Me._ExperienceDataSet.Clear()
        If Not Me._ExperienceColumnsAdded Then
            Me._ExperienceDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
            Me._ExperienceDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
            Me._ExperienceColumnsAdded = True
        End If

        drCurr = Me._ExperienceDataSet.NewRow
        drCurr.Item("Value") = ""
        drCurr.Item("Description") = "       "
        Me._ExperienceDataSet.Rows.Add(drCurr)

        If Not IsNothing(_Experience) Then
            Dim intCtr As Integer = 0
            Dim intUBound As Integer = UBound(_Experience)
            For intCtr = 0 To intUBound
                drCurr = Me._ExperienceDataSet.NewRow
                ' Experience codes are used unpadded in both Value and Description.
                drCurr.Item("Value") = _Experience(intCtr).Code
                drCurr.Item("Description") = _Experience(intCtr).Code & " - " & _Experience(intCtr).Name
                Me._ExperienceDataSet.Rows.Add(drCurr)
            Next
        End If

        strSort = ""
        strSortOrder = ""
        strSortTemplate = ""
        strSort = "Description"
        strSortOrder = " ASC"
        strSortTemplate = "{0} {1}"
        Try
            Me._ExperienceDataSet.DefaultView.Sort = String.Format(strSortTemplate, strSort, strSortOrder)
        Catch exSort As Exception
        End Try
        ' The first combo binds to the master table; the other three get copies below.
        Me.cboExperience.DataSource = Me._ExperienceDataSet
        Me.cboExperience.DisplayMember = "Description"
        Me.cboExperience.ValueMember = "Value"
        SetDroppedWidth(Me.cboExperience, "Description", 0, False)

        ' Copy gives each of the other combos its own table. Binding all four to one table would
        ' let them share a single current position, so choosing in one would change the others. A
        ' copy does not carry the view's sort, so it is set again on each copy.
        Me._Experience1DataSet = Me._ExperienceDataSet.Copy
        Try
            Me._Experience1DataSet.DefaultView.Sort = String.Format(strSortTemplate, strSort, strSortOrder)
        Catch exSort As Exception
        End Try
        Me._Experience2DataSet = Me._ExperienceDataSet.Copy
        Try
            Me._Experience2DataSet.DefaultView.Sort = String.Format(strSortTemplate, strSort, strSortOrder)
        Catch exSort As Exception
        End Try
        Me._Experience3DataSet = Me._ExperienceDataSet.Copy
        Try
            Me._Experience3DataSet.DefaultView.Sort = String.Format(strSortTemplate, strSort, strSortOrder)
        Catch exSort As Exception
        End Try

        ' All four combos are bound before any selection is restored, so rebinding one cannot
        ' disturb a value already reselected in another.
        Me.cboExperience1.DataSource = Me._Experience1DataSet
        Me.cboExperience1.DisplayMember = "Description"
        Me.cboExperience1.ValueMember = "Value"
        SetDroppedWidth(Me.cboExperience1, "Description", 0, False)
        Me.cboExperience2.DataSource = Me._Experience2DataSet
        Me.cboExperience2.DisplayMember = "Description"
        Me.cboExperience2.ValueMember = "Value"
        SetDroppedWidth(Me.cboExperience2, "Description", 0, False)
        Me.cboExperience3.DataSource = Me._Experience3DataSet
        Me.cboExperience3.DisplayMember = "Description"
        Me.cboExperience3.ValueMember = "Value"
        SetDroppedWidth(Me.cboExperience3, "Description", 0, False)

        Try
            ' Each combo gets its own saved value back; a value missing from the new list leaves
            ' that combo without a selection.
            Me.cboExperience.SelectedValue = strSelected
        Catch exNC As Exception
        End Try
        Try
            Me.cboExperience1.SelectedValue = strSelected1
        Catch exNC As Exception
        End Try
        Try
            Me.cboExperience2.SelectedValue = strSelected2
        Catch exNC As Exception
        End Try
        Try
            Me.cboExperience3.SelectedValue = strSelected3
        Catch exNC As Exception
        End Try

        Me.Dirty = saveDirty
        EnableDisableFields()

    End Sub

    Private Sub mnuRefreshContractType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuRefreshContractType.Click

        Dim strSelected As String = ""
        Dim saveDirty As Boolean
        Dim drCurr As DataRow
        Dim conTyp As PERPAY.M_CONTRACT_TYPE
        Dim strSort As String, strSortOrder As String, strSortTemplate As String

        Try
            strSelected = Me.cboContractType.SelectedValue.ToString
        Catch exNC As Exception
        End Try

        saveDirty = Me.Dirty
        ' Only one XDS request may run at a time. This loop pumps messages until the flag is free,
        ' then the next line claims it for this request.
        While __XDSBusy = True
            Application.DoEvents()
        End While
        __XDSBusy = True
        ' The callback is registered before the request is sent so that a reply cannot arrive
        ' without a handler.
        TELTANORGlobal.RegisterXDSCallBack(Me._XDSCB)
        ' Queues the contract type master file for retrieval; GetRequestedMF below sends the
        ' queued request.
        QSSXDSProxy.ADDMF("PERPAY.M_CONTRACT_TYPE", " ")
        ' Both flags are set before the request goes out. _masterfilesReceived must be reset to
        ' False here, or a True left by an earlier request would end the wait loop at once.
        _requestedContractType = True
        _masterfilesReceived = False
        Application.DoEvents()
        QSSXDSProxy.GetRequestedMF()
        ' Waits, while still processing window messages, until _masterfilesReceived becomes True,
        ' which happens outside this method. Only then is _ContractTypeDictionary read.
        While _masterfilesReceived = False
            Application.DoEvents()
        End While

        Me._ContractTypeDataSet.Clear()
        If Not Me._ContractTypeColumnsAdded Then
            Me._ContractTypeDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
            Me._ContractTypeDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
            Me._ContractTypeColumnsAdded = True
        End If

        drCurr = Me._ContractTypeDataSet.NewRow
        drCurr.Item("Value") = ""
        drCurr.Item("Description") = "       "
        Me._ContractTypeDataSet.Rows.Add(drCurr)

        conTyp = New PERPAY.M_CONTRACT_TYPE
        ' The dictionary can hold contract types for several districts; only entries whose Dist,
        ' trimmed, equals CurrentDistrict become rows.
        For Each conTyp In _ContractTypeDictionary.Values
            If Me.CurrentDistrict = conTyp.Dist.ToString.Trim Then
                drCurr = Me._ContractTypeDataSet.NewRow
                drCurr.Item("Value") = conTyp.Code
                drCurr.Item("Description") = conTyp.Code & " - " & conTyp.Name
                Me._ContractTypeDataSet.Rows.Add(drCurr)
            End If
        Next

        strSort = ""
        strSortOrder = ""
        strSortTemplate = ""
        strSort = "Description"
        strSortOrder = " ASC"
        strSortTemplate = "{0} {1}"
        Try
            ' Sorted by Description like the other lists; exceptions are ignored.
            Me._ContractTypeDataSet.DefaultView.Sort = String.Format(strSortTemplate, strSort, strSortOrder)
        Catch exSort As Exception
        End Try
        Me.cboContractType.DataSource = Me._ContractTypeDataSet
        Me.cboContractType.DisplayMember = "Description"
        Me.cboContractType.ValueMember = "Value"
        SetDroppedWidth(Me.cboContractType, "Description", 0, False)

        Try
            ' Restores the saved contract type code when it is still among this district's
            ' entries.
            Me.cboContractType.SelectedValue = strSelected
        Catch exNC As Exception
        End Try

        Me.Dirty = saveDirty
        EnableDisableFields()

    End Sub

    Private Sub mnuRefreshSeniorityClass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuRefreshSeniorityClass.Click

        Dim strSelected As String = ""
        Dim saveDirty As Boolean
        Dim drCurr As DataRow
        Dim SeniorityClass As PERPAY.M_SEN_CLASS
        Dim strSort As String, strSortOrder As String, strSortTemplate As String

        Try
            strSelected = Me.cboSeniority.SelectedValue.ToString
        Catch exNC As Exception
        End Try

        saveDirty = Me.Dirty
        ' Same single-request guard as the contract type handler: the loop waits until no other
        ' XDS request holds __XDSBusy, then this request claims it.
        While __XDSBusy = True
            Application.DoEvents()
        End While
        __XDSBusy = True
        TELTANORGlobal.RegisterXDSCallBack(Me._XDSCB)
        QSSXDSProxy.ADDMF("PERPAY.M_SEN_CLASS", " ")
        ' Marks seniority as the requested file and resets the received flag before sending, so
        ' the wait below ends only once this request has been answered.
        _requestedSeniority = True
        _masterfilesReceived = False
        Application.DoEvents()
        QSSXDSProxy.GetRequestedMF()
        ' Message-pumping wait until _masterfilesReceived is True; _SeniorityClassDictionary is
        ' read only after it.
        While _masterfilesReceived = False
            Application.DoEvents()
        End While

        Me._SeniorityDataSet.Clear()
        If Not Me._SeniorityColumnsAdded Then
            Me._SeniorityDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
            Me._SeniorityDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
            Me._SeniorityColumnsAdded = True
        End If

        drCurr = Me._SeniorityDataSet.NewRow
        drCurr.Item("Value") = ""
        drCurr.Item("Description") = "       "
        Me._SeniorityDataSet.Rows.Add(drCurr)

        SeniorityClass = New PERPAY.M_SEN_CLASS
        For Each SeniorityClass In _SeniorityClassDictionary.Values
            ' Only seniority classes whose trimmed Dist matches CurrentDistrict are listed.
            If Me.CurrentDistrict = SeniorityClass.Dist.ToString.Trim Then
                drCurr = Me._SeniorityDataSet.NewRow
                drCurr.Item("Value") = SeniorityClass.Code
                drCurr.Item("Description") = SeniorityClass.Code & " - " & SeniorityClass.Name
                Me._SeniorityDataSet.Rows.Add(drCurr)
            End If
        Next

        strSort = ""
        strSortOrder = ""
        strSortTemplate = ""
        strSort = "Description"
        strSortOrder = " ASC"
        strSortTemplate = "{0} {1}"
        Try
            Me._SeniorityDataSet.DefaultView.Sort = String.Format(strSortTemplate, strSort, strSortOrder)
        Catch exSort As Exception
        End Try
        Me.cboSeniority.DataSource = Me._SeniorityDataSet
        Me.cboSeniority.DisplayMember = "Description"
        Me.cboSeniority.ValueMember = "Value"
        SetDroppedWidth(Me.cboSeniority, "Description", 0, False)

        Try
            Me.cboSeniority.SelectedValue = strSelected
            ' An empty saved value always matches the blank row. So this branch runs only when a
            ' non-empty code that was selected before is absent from the refreshed list. For
            ' example, if the record held class "X1" and X1 is gone, X1 is added back with the
            ' name "**Not on File**" and the warning label is shown, so the record keeps its
            ' value.
            If Me.cboSeniority.SelectedValue Is Nothing Then
                AddSeniority(strSelected, "**Not on File**", True)
                Me.qlSeniorityNotOnFile.Visible = True
            End If
        Catch exNC As Exception
        End Try

        ' Restores Dirty after the possible AddSeniority call as well, so neither the reload nor
        ' the added entry counts as an edit.
        Me.Dirty = saveDirty
        EnableDisableFields()

    End Sub

#End Region

End Class
