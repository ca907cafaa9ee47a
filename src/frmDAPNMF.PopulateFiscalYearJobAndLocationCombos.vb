' Builds the lookup tables behind this form's drop-down lists and binds each combo to its table,
' storing codes in the "Value" column and showing text from the "Description" column. Most
' Populate methods share one pattern: request server records again when the district (and, for the
' work calendar, the year) differs from the cached one, clear the table, add columns only on the
' first call, insert a blank first row, add one row per record, and sort the default view by
' Description. SetBackgroundCombosToDataSource binds tables filled elsewhere, including the
' status, rollover and calculate-flag tables built here, so those Populate calls must run before
' it. PopulateSupPosition fills no table; it only requests position records while showing a status
' message.
Imports QSSNETControls
Imports TELTANORSystem.ConstantsAndStructures.CSTypes
Imports TELTANORSystem.GUI.BackgroundWorking
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Views

Partial Public Class frmDAPNMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Every combo gets DataSource first and then the same two member names, so each bound table
    ''' must already hold "Value" and "Description" columns. PopulateStatus, PopulateRollover and
    ''' PopulateCalcFlag build three of these tables and must have run before this method.
    ''' </summary>
    Private Sub SetBackgroundCombosToDataSource()
        'The reason we are doing this here during the SetBackgroundCombo tasks is to give the form time (1 sec) to get it's ducks in a row after 
        'the data is loaded.  If a background combo is not filled in quickly enough, it will throw a null reference exception when the datasource 
        'is set and the next line bubbles the index to '0' automatically.
        'Doing a datasource load on each combo is slow with lots of rows, but it is the only way to make all the background combos work 
        'with speed and reliability.
        cboJobSharing.DataSource = _JobSharingDataSet
        cboJobSharing.DisplayMember = "Description"
        cboJobSharing.ValueMember = "Value"
        cboContractType.DataSource = _ContractTypeDataSet
        cboContractType.DisplayMember = "Description"
        cboContractType.ValueMember = "Value"
        cboSeniority.DataSource = _SeniorityDataSet
        cboSeniority.DisplayMember = "Description"
        cboSeniority.ValueMember = "Value"
        cboCredentials1.DataSource = _CredentialsDataSet
        cboCredentials1.DisplayMember = "Description"
        cboCredentials1.ValueMember = "Value"
        cboCredentials2.DataSource = _Credentials2DataSet
        cboCredentials2.DisplayMember = "Description"
        cboCredentials2.ValueMember = "Value"
        cboCredentials3.DataSource = _Credentials3DataSet
        cboCredentials3.DisplayMember = "Description"
        cboCredentials3.ValueMember = "Value"
        cboStatus.DataSource = _StatusDataTable
        cboStatus.DisplayMember = "Description"
        cboStatus.ValueMember = "Value"
        cboRollover.DataSource = _RolloverDataSet
        cboRollover.DisplayMember = "Description"
        cboRollover.ValueMember = "Value"
        cboPosBenefits.DataSource = _PosBenefitsDataSet
        cboPosBenefits.DisplayMember = "Description"
        cboPosBenefits.ValueMember = "Value"
        cboCalculateFlag.DataSource = _CalcFlagDataSet
        cboCalculateFlag.DisplayMember = "Description"
        cboCalculateFlag.ValueMember = "Value"

        ' Only add mode preselects the user's calculate default. If that value matches no row, the
        ' combo's SelectedValue reads back as Nothing, and the fallback selects the "" row, which
        ' PopulateCalcFlag labels "No Edit/Calculate".
        If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
            cboCalculateFlag.SelectedValue = _USERSEC_PP0022.CalculateDefault
            If cboCalculateFlag.SelectedValue Is Nothing Then cboCalculateFlag.SelectedValue = ""
        End If


        ' The single-space selection only takes effect if _dtRateType has a row whose Value is "
        ' ". Otherwise the combo is left with no matching selection.
        With cmbMPayType
            .DataSource = _dtRateType
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .SelectedValue = " "
        End With

        ' Each numbered combo has its own table because WinForms combos bound to the same table
        ' share one binding position. A shared table would make a choice in one combo move the
        ' others to the same row.
        cboEdDegree1.DataSource = _DegreeDataSet
        cboEdDegree1.DisplayMember = "Description"
        cboEdDegree1.ValueMember = "Value"
        cboEdDegree2.DataSource = _Degree2DataSet
        cboEdDegree2.DisplayMember = "Description"
        cboEdDegree2.ValueMember = "Value"
        cboEdDegree3.DataSource = _Degree3DataSet
        cboEdDegree3.DisplayMember = "Description"
        cboEdDegree3.ValueMember = "Value"

        cboEdProgram1.DataSource = _ProgramDataSet
        cboEdProgram1.DisplayMember = "Description"
        cboEdProgram1.ValueMember = "Value"
        cboEdProgram2.DataSource = _Program2DataSet
        cboEdProgram2.DisplayMember = "Description"
        cboEdProgram2.ValueMember = "Value"
        cboEdProgram3.DataSource = _Program3DataSet
        cboEdProgram3.DisplayMember = "Description"
        cboEdProgram3.ValueMember = "Value"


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

        cboSkills1.DataSource = _SkillsDataSet
        cboSkills1.DisplayMember = "Description"
        cboSkills1.ValueMember = "Value"
        cboSkills2.DataSource = _Skills2DataSet
        cboSkills2.DisplayMember = "Description"
        cboSkills2.ValueMember = "Value"
        cboSkills3.DataSource = _Skills3DataSet
        cboSkills3.DisplayMember = "Description"
        cboSkills3.ValueMember = "Value"
    End Sub


    ''' <summary>
    ''' Fills cboFY with 21 two-digit fiscal years, from ten before to ten after the current year,
    ''' and selects the current one. Clear removes rows but keeps columns, and the flag stops a
    ''' second Columns.Add of the same name, which would throw.
    ''' </summary>
    Private Sub PopulateFiscalYear()

        Dim dr As DataRow
        Dim iCurrentYear As Integer = 0
        _FiscalYearDataSet.Clear()
        If _FiscalYearColumnsAdded = False Then
            _FiscalYearDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
            _FiscalYearDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
            _FiscalYearColumnsAdded = True
        End If

        ' If CurrentYear2Digits does not parse, iCurrentYear stays 0. The list then runs from i =
        ' -10 to 10, giving "90" to "99" followed by "00" to "10".
        Try
            iCurrentYear = CInt(CurrentYear2Digits)
        Catch ex As System.Exception

        End Try


        'Puts 10 years in the past in the list and 10 years in the future
        Dim sFY As String = ""
        Dim i As Integer = 0
        ' Example: a current year of "05" gives i from -5 to 15. That produces "95" through "99"
        ' from the negative branch, then "00" through "15".
        For i = (iCurrentYear - 10) To (iCurrentYear + 10)   '10 years in the past through to 10 years in the future
            dr = _FiscalYearDataSet.NewRow()
            sFY = ""
            ' A negative i wraps into the previous century. For example, i = -3 gives 100 + -3 =
            ' 97, so the row shows "97".
            If i < 0 Then
                'Add two digits to i which is a negative number and 100 + i gives the 2 digit number in the previous century
                sFY = (100 + i).ToString.PadLeft(2, CChar("0"))
            Else
                sFY = i.ToString().PadLeft(2, CChar("0"))
            End If
            'Added for the 21st Century change over
            If sFY.Length = 3 Then
                sFY = Mid(sFY, 2)
            End If

            dr.Item("Value") = sFY
            dr.Item("Description") = sFY
            _FiscalYearDataSet.Rows.Add(dr)
        Next

        cboFY.DataSource = _FiscalYearDataSet
        cboFY.DisplayMember = "Description"
        cboFY.ValueMember = "Value"

        ' The selection finds a row only when CurrentYear2Digits is written as two digits exactly
        ' like the generated values. The empty Catch leaves the combo's default selection in place
        ' if the assignment throws.
        Try
            cboFY.SelectedValue = CurrentYear2Digits
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Builds one test-code table and five copies of it, one each for cboTest1 through cboTest6.
    ''' Entries in _TestCodes whose Code is Nothing are skipped, and a blank row always comes first.
    ''' </summary>
    Private Sub PopulateTestInfo()
        ' Records are requested again only when the district differs from _TestInfoDist. Otherwise
        ' the _TestCodes array already held is reused as it stands.
        If _TestInfoDist <> CurrentDistrict Then
            GlobalServerCalls.GetTestMasterRecords(EntryPoint._MySocketProxy, CurrentDistrict)
        End If

        Dim dr As DataRow
        _TestInfoDataSet.Clear()
        If _TestInfoColumnsAdded = False Then
            _TestInfoDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
            _TestInfoDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
            _TestInfoColumnsAdded = True
        End If

        'Place a blank row at index 0
        dr = _TestInfoDataSet.NewRow
        ' The blank row stores an empty code, so picking it makes the combo's SelectedValue "".
        ' Its Description of spaces gives it no visible text.
        dr.Item("Value") = ""
        dr.Item("Description") = "       "
        _TestInfoDataSet.Rows.Add(dr)

        Dim i As Integer
        If Not IsNothing(_TestCodes) Then
            For i = 0 To UBound(_TestCodes)
                If Not _TestCodes(i).Code Is Nothing Then
                    dr = _TestInfoDataSet.NewRow()
                    dr.Item("Value") = _TestCodes(i).Code
                    ' Value holds the bare code, while Description joins code and name. For
                    ' example, a code "T1" named "Reading" shows as "T1 - Reading".
                    dr.Item("Description") = _TestCodes(i).Code & " - " & _TestCodes(i).Name
                    _TestInfoDataSet.Rows.Add(dr)
                End If
            Next
        End If

        'Do the sort here
        Dim vColumn As String = ""
        Dim vDirection As String = ""
        Dim vSearchStr As String = ""

        vColumn = "Description"
        vDirection = " ASC"
        ' The format builds a sort expression on Description ascending. Sorting only affects
        ' DefaultView, which is the view a bound combo lists; the order of Rows is unchanged.
        vSearchStr = "{0} {1}"
        Try
            _TestInfoDataSet.DefaultView.Sort = String.Format(vSearchStr, vColumn, vDirection)
        Catch ex As Exception

        End Try
        ' DataTable.Copy gives each combo its own table and binding position, so the six test
        ' combos can hold different selections. A copy gets a fresh DefaultView, which is why the
        ' sort is set again on every copy.
        _TestInfo2DataSet = _TestInfoDataSet.Copy()
        Try
            _TestInfo2DataSet.DefaultView.Sort = String.Format(vSearchStr, vColumn, vDirection)
        Catch ex As Exception

        End Try
        _TestInfo3DataSet = _TestInfoDataSet.Copy()
        Try
            _TestInfo3DataSet.DefaultView.Sort = String.Format(vSearchStr, vColumn, vDirection)
        Catch ex As Exception

        End Try
        _TestInfo4DataSet = _TestInfoDataSet.Copy()
        Try
            _TestInfo4DataSet.DefaultView.Sort = String.Format(vSearchStr, vColumn, vDirection)
        Catch ex As Exception

        End Try
        _TestInfo5DataSet = _TestInfoDataSet.Copy()
        Try
            _TestInfo5DataSet.DefaultView.Sort = String.Format(vSearchStr, vColumn, vDirection)
        Catch ex As Exception

        End Try
        _TestInfo6DataSet = _TestInfoDataSet.Copy()
        Try
            _TestInfo6DataSet.DefaultView.Sort = String.Format(vSearchStr, vColumn, vDirection)
        Catch ex As Exception

        End Try

        cboTest1.DataSource = _TestInfoDataSet
        cboTest1.DisplayMember = "Description"
        cboTest1.ValueMember = "Value"
        cboTest2.DataSource = _TestInfo2DataSet
        cboTest2.DisplayMember = "Description"
        cboTest2.ValueMember = "Value"
        cboTest3.DataSource = _TestInfo3DataSet
        cboTest3.DisplayMember = "Description"
        cboTest3.ValueMember = "Value"
        cboTest4.DataSource = _TestInfo4DataSet
        cboTest4.DisplayMember = "Description"
        cboTest4.ValueMember = "Value"
        cboTest5.DataSource = _TestInfo5DataSet
        cboTest5.DisplayMember = "Description"
        cboTest5.ValueMember = "Value"
        cboTest6.DataSource = _TestInfo6DataSet
        cboTest6.DisplayMember = "Description"
        cboTest6.ValueMember = "Value"

    End Sub

    ''' <summary>
    ''' Builds the job-code table with three extra columns, Category, Name and NameAbbr, besides
    ''' Value and Description. The combo shows only Description, but each row carries the extra
    ''' fields.
    ''' </summary>
    Private Sub PopulateJobCode()
        ' The server request is repeated only when the district differs from _JobCodeDist.
        ' Otherwise the _JobCodes array already held is reused.
        If _JobCodeDist <> CurrentDistrict Then
            GlobalServerCalls.GetJobCodeRecords(EntryPoint._MySocketProxy, CurrentDistrict, "")
        End If

        Dim dr As DataRow
        _JobCodeDataSet.Clear()
        If _JobCodeColumnsAdded = False Then
            _JobCodeDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
            _JobCodeDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
            _JobCodeDataSet.Columns.Add("Category", System.Type.GetType("System.String"))
            _JobCodeDataSet.Columns.Add("Name", System.Type.GetType("System.String"))
            _JobCodeDataSet.Columns.Add("NameAbbr", System.Type.GetType("System.String"))
            _JobCodeColumnsAdded = True
        End If

        'Place a blank row at index 0
        dr = _JobCodeDataSet.NewRow
        dr.Item("Value") = ""
        dr.Item("Description") = "       "
        dr.Item("Category") = ""
        dr.Item("Name") = ""
        dr.Item("NameAbbr") = ""
        _JobCodeDataSet.Rows.Add(dr)

        Dim i As Integer
        If Not IsNothing(_JobCodes) Then
            For i = 0 To UBound(_JobCodes)
                dr = _JobCodeDataSet.NewRow()
                ' Codes are zero-padded to six characters in both Value and Description. For
                ' example, code 42 gives Value "000042" and Description "000042 - " followed by
                ' the name.
                dr.Item("Value") = _JobCodes(i).Code.ToString.PadLeft(6, CChar("0"))
                dr.Item("Description") = _JobCodes(i).Code.ToString.PadLeft(6, CChar("0")) & " - " & _JobCodes(i).Name
                ' Category is padded to four characters, the same width PopulateJobCategory uses
                ' for its Value. For example, category 7 is stored as "0007".
                dr.Item("Category") = _JobCodes(i).Category.ToString.PadLeft(4, CChar("0"))
                dr.Item("Name") = _JobCodes(i).Name
                dr.Item("NameAbbr") = _JobCodes(i).NameAbbr
                _JobCodeDataSet.Rows.Add(dr)
            Next


        End If

        'Do the sort here
        Dim vColumn As String = ""
        Dim vDirection As String = ""
        Dim vSearchStr As String = ""

        vColumn = "Description"
        vDirection = " ASC"
        vSearchStr = "{0} {1}"
        Try
            _JobCodeDataSet.DefaultView.Sort = String.Format(vSearchStr, vColumn, vDirection)
        Catch ex As Exception

        End Try

        cboJobCode.DataSource = _JobCodeDataSet
        cboJobCode.DisplayMember = "Description"
        cboJobCode.ValueMember = "Value"

    End Sub

    ''' <summary>
    ''' Unlike the other lookups, this method stores the server call's return value directly in
    ''' _JobCategories when the district changes.
    ''' </summary>
    Private Sub PopulateJobCategory()
        If _JobCatDist <> CurrentDistrict Then
            _JobCategories = GlobalServerCalls.GetJobCategoryRecords(EntryPoint._MySocketProxy, CurrentDistrict, "")
        End If

        Dim dr As DataRow
        _JobCategoriesDataSet.Clear()
        If _JobCategoriesColumnsAdded = False Then
            _JobCategoriesDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
            _JobCategoriesDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
            _JobCategoriesColumnsAdded = True
        End If
        'Place a blank row at index 0
        dr = _JobCategoriesDataSet.NewRow
        dr.Item("Value") = ""
        dr.Item("Description") = "       "
        _JobCategoriesDataSet.Rows.Add(dr)

        Dim i As Integer
        If Not IsNothing(_JobCategories) Then
            ' An array whose first entry has no Code adds no rows beyond the blank one. Otherwise
            ' each entry with a Code is added, padded to four characters, so code 12 becomes
            ' "0012".
            If _JobCategories(0).Code IsNot Nothing Then
                For i = 0 To UBound(_JobCategories)
                    If _JobCategories(i).Code IsNot Nothing Then
                        dr = _JobCategoriesDataSet.NewRow()
                        dr.Item("Value") = _JobCategories(i).Code.ToString.PadLeft(4, CChar("0"))
                        dr.Item("Description") = _JobCategories(i).Code.ToString.PadLeft(4, CChar("0")) & " - " & _JobCategories(i).Name
                        _JobCategoriesDataSet.Rows.Add(dr)
                    End If
                Next
            End If

        End If

        'Do the sort here
        Dim vColumn As String = ""
        Dim vDirection As String = ""
        Dim vSearchStr As String = ""

        vColumn = "Description"
        vDirection = " ASC"
        vSearchStr = "{0} {1}"

        Try
            _JobCategoriesDataSet.DefaultView.Sort = String.Format(vSearchStr, vColumn, vDirection)
        Catch ex As Exception

        End Try

        cboCategory.DataSource = _JobCategoriesDataSet
        cboCategory.DisplayMember = "Description"
        cboCategory.ValueMember = "Value"

    End Sub

    ''' <summary>
    ''' The same message goes both to this form and to the main form's status area before the
    ''' request, and both are cleared once the call returns. The request always runs for the current
    ''' district and four-digit year, with no check against earlier downloads.
    ''' </summary>
    Private Sub PopulateSupPosition()
        'Force a fresh download
        DisplayMessage("DAPN: Getting Position records ...")
        EntryPoint._mainForm.DisplayStatus("DAPN: Getting Position records ...")
        GlobalServerCalls.GetPositionRecordsNew(EntryPoint._MySocketProxy, CurrentDistrict, CurrentYear4Digits, "")
        DisplayMessage("")
        EntryPoint._mainForm.DisplayStatus("")
    End Sub

    ''' <summary>
    ''' Builds a fixed status list that is not bound here; SetBackgroundCombosToDataSource attaches
    ''' it to cboStatus. The list has five rows, or six when the "A" row is included.
    ''' </summary>
    Private Sub PopulateStatus()
        Dim dr As DataRow
        _StatusDataTable.Clear()
        If _StatusColumnsAdded = False Then
            _StatusDataTable.Columns.Add("Value", System.Type.GetType("System.String"))
            _StatusDataTable.Columns.Add("Description", System.Type.GetType("System.String"))
            _StatusColumnsAdded = True
        End If

        'Place a blank row at index 0
        dr = _StatusDataTable.NewRow
        dr.Item("Value") = ""
        dr.Item("Description") = "       "
        _StatusDataTable.Rows.Add(dr)

        ' The "A - Needs Approval" row appears only when the approval mode for the current
        ' two-digit year is not zero. It is always placed right after the blank row.
        If UserSecurityManager.USERSEC_PCEAD.ApprovalMode(CurrentYear2Digits) <> 0 Then
            dr = _StatusDataTable.NewRow
            dr.Item("Value") = "A"
            dr.Item("Description") = "A - Needs Approval"
            _StatusDataTable.Rows.Add(dr)
        End If

        dr = _StatusDataTable.NewRow
        dr.Item("Value") = "B"
        dr.Item("Description") = "B - Budget Only"
        _StatusDataTable.Rows.Add(dr)

        dr = _StatusDataTable.NewRow
        dr.Item("Value") = "O"
        dr.Item("Description") = "O - Open Position"
        _StatusDataTable.Rows.Add(dr)

        dr = _StatusDataTable.NewRow
        dr.Item("Value") = "R"
        dr.Item("Description") = "R - Reducing Position"
        _StatusDataTable.Rows.Add(dr)

        dr = _StatusDataTable.NewRow
        dr.Item("Value") = "S"
        dr.Item("Description") = "S - Special Position"
        _StatusDataTable.Rows.Add(dr)

    End Sub


    ''' <summary>
    ''' Builds the blank, "Y" and "N" rollover choices, which SetBackgroundCombosToDataSource later
    ''' binds to cboRollover. No sort is applied, so the rows stay in the order they were added.
    ''' </summary>
    Private Sub PopulateRollover()
        Dim dr As DataRow
        _RolloverDataSet.Clear()
        If _RolloverColumnsAdded = False Then
            _RolloverDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
            _RolloverDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
            _RolloverColumnsAdded = True
        End If

        'Place a blank row at index 0
        dr = _RolloverDataSet.NewRow
        dr.Item("Value") = ""
        dr.Item("Description") = "       "
        _RolloverDataSet.Rows.Add(dr)

        dr = _RolloverDataSet.NewRow
        dr.Item("Value") = "Y"
        dr.Item("Description") = "Y - Yes"
        _RolloverDataSet.Rows.Add(dr)

        dr = _RolloverDataSet.NewRow
        dr.Item("Value") = "N"
        dr.Item("Description") = "N - No"
        _RolloverDataSet.Rows.Add(dr)


    End Sub

    ''' <summary>
    ''' The server request is repeated only when the district differs from _LocationDist. Otherwise
    ''' the _Locations array already held is reused.
    ''' </summary>
    Private Sub PopulateLocation()
        If _LocationDist <> CurrentDistrict Then
            GlobalServerCalls.GetLocationRecords(EntryPoint._MySocketProxy, CurrentDistrict, "")
        End If

        Dim dr As DataRow
        _LocationDataSet.Clear()
        If _LocationColumnsAdded = False Then
            _LocationDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
            _LocationDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
            _LocationColumnsAdded = True
        End If

        'Place a blank row at index 0
        dr = _LocationDataSet.NewRow
        dr.Item("Value") = ""
        dr.Item("Description") = "       "
        _LocationDataSet.Rows.Add(dr)
        Dim i As Integer
        If Not IsNothing(_Locations) Then
            ' The array is used only when its first entry has a DiNo. Each entry is then added
            ' only if its No is set, padded to four characters, so location 3 becomes "0003".
            If _Locations(0).DiNo IsNot Nothing Then
                For i = 0 To UBound(_Locations)
                    If _Locations(i).No IsNot Nothing Then
                        dr = _LocationDataSet.NewRow()
                        dr.Item("Value") = _Locations(i).No.ToString.PadLeft(4, CChar("0"))
                        dr.Item("Description") = _Locations(i).No.ToString.PadLeft(4, CChar("0")) & " - " & _Locations(i).Name
                        _LocationDataSet.Rows.Add(dr)
                    End If
                Next
            End If

        End If

        'Now lets do some sort processing
        Dim vColumn As String = ""
        Dim vDirection As String = ""
        Dim vSearchStr As String = ""

        vColumn = "Description"
        vDirection = " ASC"
        vSearchStr = "{0} {1}"
        Try
            _LocationDataSet.DefaultView.Sort = String.Format(vSearchStr, vColumn, vDirection)
        Catch ex As Exception

        End Try

        cboLocation.DataSource = _LocationDataSet
        cboLocation.DisplayMember = "Description"
        cboLocation.ValueMember = "Value"
    End Sub

    ''' <summary>
    ''' This lookup depends on both district and year. A change in either _WorkCalDist or
    ''' _WorkCalYear triggers a new request for the current district and four-digit year.
    ''' </summary>
    Private Sub PopulateWorkCalendar()
        If _WorkCalDist <> CurrentDistrict Or _WorkCalYear <> CurrentYear4Digits Then
            GlobalServerCalls.GetWorkCalendarRecords(EntryPoint._MySocketProxy, CurrentDistrict, CurrentYear4Digits)
        End If


        Dim dr As DataRow
        _WorkCalendarDataSet.Clear()
        If _WorkCalendarColumnsAdded = False Then
            _WorkCalendarDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
            _WorkCalendarDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
            _WorkCalendarDataSet.Columns.Add("MonthsYear", System.Type.GetType("System.String"))
            _WorkCalendarDataSet.Columns.Add("DaysYear", System.Type.GetType("System.String"))
            _WorkCalendarDataSet.Columns.Add("HoursYear", System.Type.GetType("System.String"))
            _WorkCalendarColumnsAdded = True
        End If

        'Place a blank row at index 0
        dr = _WorkCalendarDataSet.NewRow
        dr.Item("Value") = ""
        dr.Item("Description") = "       "
        ' The blank row holds "0" in the three numeric columns, so those fields carry a number
        ' rather than DBNull when nothing is chosen.
        dr.Item("MonthsYear") = "0"
        dr.Item("DaysYear") = "0"
        dr.Item("HoursYear") = "0"
        _WorkCalendarDataSet.Rows.Add(dr)

        Dim i As Integer
        If Not IsNothing(_WorkCalendar) Then
            For i = 0 To UBound(_WorkCalendar)
                ' Entries are filtered on Name, not on Calendar. Calendar codes go into Value
                ' unpadded, unlike the job and location codes.
                If _WorkCalendar(i).Name IsNot Nothing Then
                    dr = _WorkCalendarDataSet.NewRow()
                    dr.Item("Value") = _WorkCalendar(i).Calendar
                    dr.Item("Description") = _WorkCalendar(i).Calendar & " - " & _WorkCalendar(i).Name
                    ' Months, work days and hours are stored in string columns, so the DataColumn
                    ' converts each value to text when it is assigned.
                    dr.Item("MonthsYear") = _WorkCalendar(i).MonthsPerYear
                    dr.Item("DaysYear") = _WorkCalendar(i).WorkDays
                    dr.Item("HoursYear") = _WorkCalendar(i).HoursPerDay
                    _WorkCalendarDataSet.Rows.Add(dr)
                End If
            Next
        End If

        'Do the sort here
        Dim vColumn As String = ""
        Dim vDirection As String = ""
        Dim vSearchStr As String = ""

        vColumn = "Description"
        vDirection = " ASC"
        vSearchStr = "{0} {1}"
        Try
            _WorkCalendarDataSet.DefaultView.Sort = String.Format(vSearchStr, vColumn, vDirection)
        Catch ex As Exception

        End Try

        cboWorkCalendar.DataSource = _WorkCalendarDataSet
        cboWorkCalendar.DisplayMember = "Description"
        cboWorkCalendar.ValueMember = "Value"
    End Sub

    ''' <summary>
    ''' The calculate-flag table is not sorted, so its rows stay in the order added, with the blank
    ''' row first. Its blank row shows "No Edit/Calculate", which is the row
    ''' SetBackgroundCombosToDataSource falls back to in add mode when the user's default matches
    ''' nothing.
    ''' </summary>
    Private Sub PopulateCalcFlag()
        Dim dr As DataRow
        _CalcFlagDataSet.Clear()
        If _CalcFlagColumnsAdded = False Then
            _CalcFlagDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
            _CalcFlagDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
            _CalcFlagColumnsAdded = True
        End If

        'Place a blank row at index 0
        dr = _CalcFlagDataSet.NewRow
        dr.Item("Value") = ""
        dr.Item("Description") = "   - No Edit/Calculate"
        _CalcFlagDataSet.Rows.Add(dr)

        dr = _CalcFlagDataSet.NewRow
        dr.Item("Value") = "C"
        dr.Item("Description") = "C - Calculate"
        _CalcFlagDataSet.Rows.Add(dr)

        dr = _CalcFlagDataSet.NewRow
        dr.Item("Value") = "E"
        dr.Item("Description") = "E - Edit/No Calculate"
        _CalcFlagDataSet.Rows.Add(dr)

        dr = _CalcFlagDataSet.NewRow
        dr.Item("Value") = "M"
        dr.Item("Description") = "M - Manual Entry"
        _CalcFlagDataSet.Rows.Add(dr)
    End Sub

End Class
