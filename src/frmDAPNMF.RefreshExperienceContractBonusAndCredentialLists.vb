' These menu handlers rebuild the lookup drop-downs for experience, contract type, seniority
' class, bonus codes and credentials from fresh server data. Each one saves the current selections
' and the Dirty flag, then loads records in one of two ways: through GlobalServerCalls, which the
' code follows by reading the _Experience or _BonusCode array, or through the QSSXDSProxy
' master-file request, which waits on the shared __XDSBusy and _masterfilesReceived flags and then
' reads a dictionary. Next it refills a two-column Value/Description table that starts with a
' blank row, sorts its view by Description and binds it. Sibling combos each get their own copy of
' the table. Finally it restores the saved selections and puts Dirty back.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GUI.Forms
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.Naming
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY
Partial Public Class frmDAPNMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile


#Region " Custom Event Code "
    ''' <summary>
    ''' Refreshes all four experience combos from one table. The saved values are read before any
    ''' rebinding, because setting a new DataSource replaces the current selection.
    ''' </summary>
    Private Sub mnuRefreshExperience_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefreshExperience.Click
        'Store off values that are currently selected...then reset values after the drop down is refreshed
        Dim tmpExperience As String = ""
        Dim tmpExperience1 As String = ""
        Dim tmpExperience2 As String = ""
        Dim tmpExperience3 As String = ""

        Try
            ' A combo with no selected value keeps the empty string, which later matches the blank
            ' row's Value of "". Any other failure reading the value is swallowed and also leaves
            ' "".
            If cboExperience.SelectedValue IsNot Nothing Then tmpExperience = cboExperience.SelectedValue.ToString
        Catch ex As Exception
        End Try

        Try
            If cboExperience1.SelectedValue IsNot Nothing Then tmpExperience1 = cboExperience1.SelectedValue.ToString
        Catch ex As Exception
        End Try

        Try
            If cboExperience2.SelectedValue IsNot Nothing Then tmpExperience2 = cboExperience2.SelectedValue.ToString
        Catch ex As Exception
        End Try

        Try
            If cboExperience3.SelectedValue IsNot Nothing Then tmpExperience3 = cboExperience3.SelectedValue.ToString
        Catch ex As Exception
        End Try

        'Turn off dirty checking
        Dim isDirty As Boolean = Dirty

        ' Fetches experience records for CurrentDistrict with an empty third argument. The loop
        ' below reads the _Experience array straight after this call.
        Call GlobalServerCalls.GetExperienceRecords(EntryPoint._MySocketProxy, CurrentDistrict, "")

        ' Clear removes rows but keeps columns, so the columns are added only once, guarded by
        ' _ExperienceColumnsAdded. Adding a column name a second time would throw a duplicate-name
        ' error.
        _ExperienceDataSet.Clear()

        If _ExperienceColumnsAdded = False Then
            _ExperienceDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
            _ExperienceDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
            _ExperienceColumnsAdded = True
        End If

        ' The first row has an empty Value and a seven-space Description, giving the user a "no
        ' value" choice. A saved selection of "" maps back to this row.
        Dim tmpRow As DataRow = _ExperienceDataSet.NewRow
        tmpRow.Item("Value") = ""
        tmpRow.Item("Description") = "       "

        _ExperienceDataSet.Rows.Add(tmpRow)

        If IsNothing(_Experience) = False Then
            Dim tmpLoop As Integer = 0
            ' The IsNothing guard keeps UBound from running on a missing array. For an array of
            ' three entries, UBound is 2, so indexes 0 to 2 add three rows, and the table holds
            ' four rows in total with the blank one.
            For tmpLoop = 0 To UBound(_Experience)
                tmpRow = _ExperienceDataSet.NewRow
                tmpRow.Item("Value") = _Experience(tmpLoop).Code
                ' The Value holds just the code while the Description shows the code and name. For
                ' example, code "A1" with name "Teacher" displays as "A1 - Teacher" but stores
                ' "A1".
                tmpRow.Item("Description") = _Experience(tmpLoop).Code + " - " + _Experience(tmpLoop).Name
                _ExperienceDataSet.Rows.Add(tmpRow)
            Next
        End If

        'Sort Dataset prior to binding
        Dim TempColumns As String = ""
        Dim TempOrders As String = ""
        Dim TempSortString As String = ""

        TempColumns = "Description"
        TempOrders = " " + "ASC"
        TempSortString = "{0} {1}"

        Try
            ' The format yields "Description  ASC", with two spaces, because TempOrders already
            ' begins with a space. The sort is set on the DefaultView, which is what the bound
            ' combo lists. A bad sort string is swallowed and leaves the rows in insertion order.
            _ExperienceDataSet.DefaultView.Sort = String.Format(TempSortString, TempColumns, TempOrders)
        Catch ex As Exception
        End Try

        ' DataSource is assigned before DisplayMember and ValueMember, so the combo shows the
        ' Description column and returns the Value column as SelectedValue.
        cboExperience.DataSource = _ExperienceDataSet
        cboExperience.DisplayMember = "Description"
        cboExperience.ValueMember = "Value"

        'Copy to other datasets used in 
        _Experience1DataSet = _ExperienceDataSet.Copy

        ' Copy makes a separate table with its own view, so the sort is set again here. Because
        ' each combo is bound to a different table, each keeps its own position, and choosing in
        ' one combo does not move the others.
        Try
            _Experience1DataSet.DefaultView.Sort = String.Format(TempSortString, TempColumns, TempOrders)
        Catch ex As Exception
        End Try

        _Experience2DataSet = _ExperienceDataSet.Copy

        Try
            _Experience2DataSet.DefaultView.Sort = String.Format(TempSortString, TempColumns, TempOrders)
        Catch ex As Exception
        End Try

        _Experience3DataSet = _ExperienceDataSet.Copy

        Try
            _Experience3DataSet.DefaultView.Sort = String.Format(TempSortString, TempColumns, TempOrders)
        Catch ex As Exception
        End Try

        ' Each secondary combo is bound to its own copy, never to the shared _ExperienceDataSet.
        cboExperience1.DataSource = _Experience1DataSet
        cboExperience1.DisplayMember = "Description"
        cboExperience1.ValueMember = "Value"

        cboExperience2.DataSource = _Experience2DataSet
        cboExperience2.DisplayMember = "Description"
        cboExperience2.ValueMember = "Value"

        cboExperience3.DataSource = _Experience3DataSet
        cboExperience3.DisplayMember = "Description"
        cboExperience3.ValueMember = "Value"

        Try
            ' Puts back the value saved before the refresh. If that code is no longer in the new
            ' rows, or the assignment fails, the exception is swallowed and the refresh carries
            ' on.
            cboExperience.SelectedValue = tmpExperience
        Catch ex As Exception
        End Try

        Try
            cboExperience1.SelectedValue = tmpExperience1
        Catch ex As Exception
        End Try

        Try
            cboExperience2.SelectedValue = tmpExperience2
        Catch ex As Exception
        End Try

        Try
            cboExperience3.SelectedValue = tmpExperience3
        Catch ex As Exception
        End Try

        'Turn dirty checking back on
        Dirty = isDirty

    End Sub

    ''' <summary>
    ''' Refreshes the contract type combo through the XDS master-file request instead of
    ''' GlobalServerCalls.
    ''' </summary>
    Private Sub mnuRefreshContractType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefreshContractType.Click
        'Store off values that are currently selected...then reset values after the drop down is refreshed
        Dim tmpContractType As String = ""
        Try
            ' There is no Nothing check here. An empty selection throws on ToString, the Catch
            ' swallows it, and tmpContractType stays "".
            tmpContractType = cboContractType.SelectedValue.ToString
        Catch ex As Exception
        End Try

        'Turn off dirty checking
        Dim isDirty As Boolean = Dirty

        ' Waits, while still processing UI messages, until no other XDS request is in progress.
        ' The flag is then claimed, so a second refresh started from a menu click during DoEvents
        ' waits in this same loop.
        Do While __XDSBusy = True
            Application.DoEvents()
        Loop
        __XDSBusy = True

        'Retrieve the contract types from the server
        Call TELTANORGlobal.RegisterXDSCallBack(_XDSCB)
        ' Queues the PERPAY.M_CONTRACT_TYPE master file with a single-space argument.
        ' _requestedContractType records which master file this request expects.
        Call QSSXDSProxy.ADDMF("PERPAY.M_CONTRACT_TYPE", " ")
        _requestedContractType = True
        ' The flag is reset before the request is sent, so the wait loop below cannot exit on a
        ' flag left True by an earlier request.
        _masterfilesReceived = False
        Application.DoEvents()
        Call QSSXDSProxy.GetRequestedMF()
        ' Control stays here, pumping messages, until _masterfilesReceived becomes True. This
        ' method never sets that flag itself, so it must be set by code that runs during DoEvents.
        Do While _masterfilesReceived = False
            Application.DoEvents()
        Loop

        'Add to the dataset
        _ContractTypeDataSet.Clear()

        If _ContractTypeColumnsAdded = False Then
            _ContractTypeDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
            _ContractTypeDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
            _ContractTypeColumnsAdded = True
        End If

        Dim tmpRow As DataRow = _ContractTypeDataSet.NewRow
        tmpRow.Item("Value") = ""
        tmpRow.Item("Description") = "       "

        _ContractTypeDataSet.Rows.Add(tmpRow)

        Dim tmpObj As M_CONTRACT_TYPE = Nothing
        ' Only entries for the current district are listed. Dist is converted to a string and
        ' trimmed first, so a Dist of " 01 " matches CurrentDistrict "01". Rows come in dictionary
        ' order, and the sort below orders the view.
        For Each tmpObj In _ContractTypeDictionary.Values
            If CurrentDistrict = tmpObj.Dist.ToString.Trim Then
                tmpRow = _ContractTypeDataSet.NewRow
                tmpRow.Item("Value") = tmpObj.Code
                tmpRow.Item("Description") = tmpObj.Code + " - " + tmpObj.Name
                _ContractTypeDataSet.Rows.Add(tmpRow)
            End If
        Next

        'Sort Dataset prior to binding
        Dim TempColumns As String = ""
        Dim TempOrders As String = ""
        Dim TempSortString As String = ""

        TempColumns = "Description"
        TempOrders = " " + "ASC"
        TempSortString = "{0} {1}"

        Try
            _ContractTypeDataSet.DefaultView.Sort = String.Format(TempSortString, TempColumns, TempOrders)
        Catch ex As Exception
        End Try

        ' Only one combo uses contract types, so no copy of the table is made.
        cboContractType.DataSource = _ContractTypeDataSet
        cboContractType.DisplayMember = "Description"
        cboContractType.ValueMember = "Value"

        Try
            ' Restores the saved code, or the blank row when the saved code is "". A failure here
            ' is swallowed.
            cboContractType.SelectedValue = tmpContractType
        Catch ex As Exception
        End Try

        'Turn dirty checking back on
        Dirty = isDirty

    End Sub

    ''' <summary>
    ''' Refreshes the seniority class combo. It uses the same XDS wait-and-fill sequence as the
    ''' contract type refresh, but requests PERPAY.M_SEN_CLASS and sets _requestedSeniority.
    ''' </summary>
    Private Sub mnuRefreshSeniorityClass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefreshSeniorityClass.Click
        'Store off values that are currently selected...then reset values after the drop down is refreshed
        Dim tmpSeniority As String = ""
        Try
            tmpSeniority = cboSeniority.SelectedValue.ToString
        Catch ex As Exception
        End Try

        'Turn off dirty checking
        Dim isDirty As Boolean = Dirty

        ' This shares the __XDSBusy wait with the other XDS refreshes, so only one master-file
        ' request is started at a time from these handlers.
        Do While __XDSBusy = True
            Application.DoEvents()
        Loop
        __XDSBusy = True

        'Retrieve the seniority classes from the server
        Call TELTANORGlobal.RegisterXDSCallBack(_XDSCB)
        Call QSSXDSProxy.ADDMF("PERPAY.M_SEN_CLASS", " ")
        _requestedSeniority = True
        _masterfilesReceived = False
        Application.DoEvents()
        Call QSSXDSProxy.GetRequestedMF()
        ' Blocks the handler until _masterfilesReceived is set. Only after that does the method
        ' read _SeniorityClassDictionary.
        Do While _masterfilesReceived = False
            Application.DoEvents()
        Loop

        'Add to the dataset
        _SeniorityDataSet.Clear()

        If _SeniorityColumnsAdded = False Then
            _SeniorityDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
            _SeniorityDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
            _SeniorityColumnsAdded = True
        End If

        Dim tmpRow As DataRow = _SeniorityDataSet.NewRow
        tmpRow.Item("Value") = ""
        tmpRow.Item("Description") = "       "

        _SeniorityDataSet.Rows.Add(tmpRow)

        Dim tmpObj As M_SEN_CLASS = Nothing
        ' Filters on the trimmed Dist against CurrentDistrict, the same way contract types are
        ' filtered.
        For Each tmpObj In _SeniorityClassDictionary.Values
            If CurrentDistrict = tmpObj.Dist.ToString.Trim Then
                tmpRow = _SeniorityDataSet.NewRow
                tmpRow.Item("Value") = tmpObj.Code
                tmpRow.Item("Description") = tmpObj.Code + " - " + tmpObj.Name
                _SeniorityDataSet.Rows.Add(tmpRow)
            End If
        Next

        'Sort Dataset prior to binding
        Dim TempColumns As String = ""
        Dim TempOrders As String = ""
        Dim TempSortString As String = ""

        TempColumns = "Description"
        TempOrders = " " + "ASC"
        TempSortString = "{0} {1}"

        Try
            _SeniorityDataSet.DefaultView.Sort = String.Format(TempSortString, TempColumns, TempOrders)
        Catch ex As Exception
        End Try

        cboSeniority.DataSource = _SeniorityDataSet
        cboSeniority.DisplayMember = "Description"
        cboSeniority.ValueMember = "Value"

        Try
            cboSeniority.SelectedValue = tmpSeniority
        Catch ex As Exception
        End Try

        'Turn dirty checking back on
        Dirty = isDirty

    End Sub

    ''' <summary>
    ''' Refreshes the five bonus code combos from one table. Each of cboBonus2 to cboBonus5 gets its
    ''' own copy.
    ''' </summary>
    Private Sub mnuRefreshBonusCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefreshBonusCodes.Click
        'Store off values that are currently selected...then reset values after the drop down is refreshed
        Dim tmpBonus1 As String = ""
        Dim tmpBonus2 As String = ""
        Dim tmpBonus3 As String = ""
        Dim tmpBonus4 As String = ""
        Dim tmpBonus5 As String = ""

        Try
            ' As with contract types, an empty selection makes ToString throw. The exception is
            ' swallowed and the saved value stays "".
            tmpBonus1 = cboBonus1.SelectedValue.ToString
        Catch ex As Exception
        End Try
        Try
            tmpBonus2 = cboBonus2.SelectedValue.ToString
        Catch ex As Exception
        End Try
        Try
            tmpBonus3 = cboBonus3.SelectedValue.ToString
        Catch ex As Exception
        End Try
        Try
            tmpBonus4 = cboBonus4.SelectedValue.ToString
        Catch ex As Exception
        End Try
        Try
            tmpBonus5 = cboBonus5.SelectedValue.ToString
        Catch ex As Exception
        End Try

        'Turn off dirty checking
        Dim isDirty As Boolean = Dirty

        ' Bonus codes are fetched by district and by CurrentYear2Digits. The loop below reads the
        ' _BonusCode array, using its MpbCode and MpbName fields.
        Call GlobalServerCalls.GetBonusCodeRecords(EntryPoint._MySocketProxy, CurrentDistrict, CurrentYear2Digits)

        _BonusCodeDataSet.Clear()

        ' The column guard matters because this handler can run many times on the same table.
        If _BonusCodeColumnsAdded = False Then
            _BonusCodeDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
            _BonusCodeDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
            _BonusCodeColumnsAdded = True
        End If

        Dim tmpRow As DataRow = _BonusCodeDataSet.NewRow
        tmpRow.Item("Value") = ""
        tmpRow.Item("Description") = "       "

        _BonusCodeDataSet.Rows.Add(tmpRow)

        If IsNothing(_BonusCode) = False Then
            Dim tmpLoop As Integer = 0
            ' From 0 to UBound covers every element. The IsNothing check skips the loop when no
            ' array is present, leaving only the blank row.
            For tmpLoop = 0 To UBound(_BonusCode)
                tmpRow = _BonusCodeDataSet.NewRow
                tmpRow.Item("Value") = _BonusCode(tmpLoop).MpbCode
                tmpRow.Item("Description") = _BonusCode(tmpLoop).MpbCode + " - " + _BonusCode(tmpLoop).MpbName
                _BonusCodeDataSet.Rows.Add(tmpRow)
            Next
        End If

        'Sort Dataset prior to binding
        Dim TempColumns As String = ""
        Dim TempOrders As String = ""
        Dim TempSortString As String = ""

        TempColumns = "Description"
        TempOrders = " " + "ASC"
        TempSortString = "{0} {1}"

        Try
            _BonusCodeDataSet.DefaultView.Sort = String.Format(TempSortString, TempColumns, TempOrders)
        Catch ex As Exception
        End Try

        ' cboBonus1 is bound to the source table itself. The copies below are made from it after
        ' it is already sorted and bound.
        cboBonus1.DataSource = _BonusCodeDataSet
        cboBonus1.DisplayMember = "Description"
        cboBonus1.ValueMember = "Value"

        'Copy to other datasets used in 
        _BonusCode2DataSet = _BonusCodeDataSet.Copy

        Try
            _BonusCode2DataSet.DefaultView.Sort = String.Format(TempSortString, TempColumns, TempOrders)
        Catch ex As Exception
        End Try

        ' Each With block binds one combo to its own copy, so the five bonus selections stay
        ' independent.
        With cboBonus2
            .DataSource = _BonusCode2DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        _BonusCode3DataSet = _BonusCodeDataSet.Copy

        Try
            _BonusCode3DataSet.DefaultView.Sort = String.Format(TempSortString, TempColumns, TempOrders)
        Catch ex As Exception
        End Try

        With cboBonus3
            .DataSource = _BonusCode3DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        _BonusCode4DataSet = _BonusCodeDataSet.Copy

        Try
            _BonusCode4DataSet.DefaultView.Sort = String.Format(TempSortString, TempColumns, TempOrders)
        Catch ex As Exception
        End Try

        With cboBonus4
            .DataSource = _BonusCode4DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        _BonusCode5DataSet = _BonusCodeDataSet.Copy

        Try
            _BonusCode5DataSet.DefaultView.Sort = String.Format(TempSortString, TempColumns, TempOrders)
        Catch ex As Exception
        End Try

        With cboBonus5
            .DataSource = _BonusCode5DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        ' All five selections are restored only after every combo is bound, each inside its own
        ' Try.
        Try
            cboBonus1.SelectedValue = tmpBonus1
        Catch ex As Exception
        End Try

        Try
            cboBonus2.SelectedValue = tmpBonus2
        Catch ex As Exception
        End Try

        Try
            cboBonus3.SelectedValue = tmpBonus3
        Catch ex As Exception
        End Try

        Try
            cboBonus4.SelectedValue = tmpBonus4
        Catch ex As Exception
        End Try

        Try
            cboBonus5.SelectedValue = tmpBonus5
        Catch ex As Exception
        End Try

        'Turn dirty checking back on
        Dirty = isDirty

    End Sub

    ''' <summary>
    ''' Refreshes the three credential combos through the XDS request for PERPAY.M_CREDENTIAL.
    ''' Unlike contract types and seniority classes, it lists every dictionary entry with no
    ''' district filter.
    ''' </summary>
    Private Sub mneRefreshCredentials_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mneRefreshCredentials.Click
        'Store off values that are currently selected...then reset values after the drop down is refreshed
        Dim tmpCredential1 As String = ""
        Dim tmpCredential2 As String = ""
        Dim tmpCredential3 As String = ""
        Try
            tmpCredential1 = cboCredentials1.SelectedValue.ToString
        Catch ex As Exception
        End Try
        Try
            tmpCredential2 = cboCredentials2.SelectedValue.ToString
        Catch ex As Exception
        End Try
        Try
            tmpCredential3 = cboCredentials3.SelectedValue.ToString
        Catch ex As Exception
        End Try

        'Turn off dirty checking
        Dim isDirty As Boolean = Dirty

        ' Waits for any XDS request in progress before claiming __XDSBusy for this one.
        Do While __XDSBusy = True
            Application.DoEvents()
        Loop
        __XDSBusy = True

        'Retrieve the credentials from the server
        Call TELTANORGlobal.RegisterXDSCallBack(_XDSCB)
        Call QSSXDSProxy.ADDMF("PERPAY.M_CREDENTIAL", " ")
        _requestedCredentials = True
        _masterfilesReceived = False
        Application.DoEvents()
        Call QSSXDSProxy.GetRequestedMF()
        ' Stays here until the master file arrives. After that the method reads
        ' _CredentialsTypeDictionary.
        Do While _masterfilesReceived = False
            Application.DoEvents()
        Loop

        'Add to the dataset
        _CredentialsDataSet.Clear()

        ' The credential table carries two extra columns, Type and Level. They are added once
        ' together with Value and Description, and the copies below inherit them.
        If _CredentialsColumnsAdded = False Then
            _CredentialsDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
            _CredentialsDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
            _CredentialsDataSet.Columns.Add("Type", System.Type.GetType("System.String"))
            _CredentialsDataSet.Columns.Add("Level", System.Type.GetType("System.String"))
            _CredentialsColumnsAdded = True
        End If

        Dim tmpRow As DataRow = _CredentialsDataSet.NewRow
        tmpRow.Item("Value") = ""
        tmpRow.Item("Description") = "       "
        ' The blank row fills Type and Level with two spaces, so the extra columns are not left
        ' empty on the "no value" row.
        tmpRow.Item("Type") = "  "
        tmpRow.Item("Level") = "  "

        _CredentialsDataSet.Rows.Add(tmpRow)

        Dim tmpObj As M_CREDENTIAL = Nothing
        For Each tmpObj In _CredentialsTypeDictionary.Values
            tmpRow = _CredentialsDataSet.NewRow
            tmpRow.Item("Value") = tmpObj.Code
            tmpRow.Item("Description") = tmpObj.Code + " - " + tmpObj.Name
            ' Type is taken from the entry's Kind field. Neither Type nor Level is shown in the
            ' combos, but they stay available in each bound row.
            tmpRow.Item("Type") = tmpObj.Kind
            tmpRow.Item("Level") = tmpObj.Level
            _CredentialsDataSet.Rows.Add(tmpRow)
        Next

        'Sort Dataset prior to binding
        Dim TempColumns As String = ""
        Dim TempOrders As String = ""
        Dim TempSortString As String = ""

        TempColumns = "Description"
        TempOrders = " " + "ASC"
        TempSortString = "{0} {1}"

        Try
            _CredentialsDataSet.DefaultView.Sort = String.Format(TempSortString, TempColumns, TempOrders)
        Catch ex As Exception
        End Try

        'Create copies of the dataset
        _Credentials2DataSet = _CredentialsDataSet.Copy
        ' All copies are taken after the source is filled and sorted, and each copy's view is
        ' sorted again because a copy's view starts without the sort.
        Try
            _Credentials2DataSet.DefaultView.Sort = String.Format(TempSortString, TempColumns, TempOrders)
        Catch ex As Exception
        End Try
        _Credentials3DataSet = _CredentialsDataSet.Copy
        Try
            _Credentials3DataSet.DefaultView.Sort = String.Format(TempSortString, TempColumns, TempOrders)
        Catch ex As Exception
        End Try


        ' The three combos are bound only after all copies exist. Each is bound to a different
        ' table so their selections do not follow one another.
        cboCredentials1.DataSource = _CredentialsDataSet
        cboCredentials1.DisplayMember = "Description"
        cboCredentials1.ValueMember = "Value"
        cboCredentials2.DataSource = _Credentials2DataSet
        cboCredentials2.DisplayMember = "Description"
        cboCredentials2.ValueMember = "Value"
        cboCredentials3.DataSource = _Credentials3DataSet
        cboCredentials3.DisplayMember = "Description"
        cboCredentials3.ValueMember = "Value"

        Try
            ' Restores each saved credential code on its own. A code that is missing from the new
            ' list, or that fails to apply, does not stop the other two from being restored.
            cboCredentials1.SelectedValue = tmpCredential1
        Catch ex As Exception
        End Try
        Try
            cboCredentials2.SelectedValue = tmpCredential2
        Catch ex As Exception
        End Try
        Try
            cboCredentials3.SelectedValue = tmpCredential3
        Catch ex As Exception
        End Try

        'Turn dirty checking back on
        Dirty = isDirty

    End Sub

#End Region

End Class
