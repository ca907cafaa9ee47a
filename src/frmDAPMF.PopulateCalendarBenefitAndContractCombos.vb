' Fills the lookup tables behind the form's drop-down lists: work calendars, calculation flags,
' position benefits, projected open, job sharing, contract types, experience levels, seniority
' classes and required/optional choices. Each method clears its table, adds its columns only once
' using a per-table flag, puts a blank "no choice" row first, and then adds rows from fixed
' literals, from arrays fetched from the server, or from master-file dictionaries filtered to
' CurrentDistrict. Contract types and seniority classes share the __XDSBusy flag and wait, pumping
' messages, until _masterfilesReceived turns True. Some tables are bound to combo boxes here; the
' calculation flag, position benefits, job sharing, contract type and seniority tables are only
' filled.
Option Strict Off
Option Explicit On

Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.Databases.TMS
Imports System.Data

Partial Public Class frmDAPMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Framework Calls"

    ''' <summary>
    ''' Builds the work-calendar table, with a blank row followed by one row per named calendar,
    ''' sorts it by Description and binds it to cboWorkCalendar.
    ''' </summary>
    Private Sub PopulateWorkCalendar()

        ' _WorkCalDist and _WorkCalYear mark the district and year of the last fetch. The server
        ' is called only when one of them differs; otherwise the loop below reads _WorkCalendar as
        ' it stands. This method never updates those two fields itself. Because VB's Or evaluates
        ' both sides, both comparisons always run.
        If _WorkCalDist <> CurrentDistrict Or _WorkCalYear <> _CurrentYear4Digits Then
            GlobalServerCalls.GetWorkCalendarRecords(EntryPoint._MySocketProxy, CurrentDistrict, _CurrentYear4Digits)
        End If

        ' Clear removes rows but keeps the schema. Calling Columns.Add again for an existing name
        ' would throw, so _WorkCalendarColumnsAdded makes the column setup run only on the first
        ' call.
        _WorkCalendarDataSet.Clear()
        If Not (_WorkCalendarColumnsAdded) Then
            _WorkCalendarDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _WorkCalendarDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _WorkCalendarDataSet.Columns.Add("MonthsYear", Type.GetType("System.String"))
            _WorkCalendarDataSet.Columns.Add("DaysYear", Type.GetType("System.String"))
            _WorkCalendarDataSet.Columns.Add("HoursYear", Type.GetType("System.String"))
            _WorkCalendarColumnsAdded = True
        End If

        Dim row As DataRow

        ' The blank row has Value "" so the combo can show "no calendar". Its numeric columns hold
        ' "0" rather than empty text, so code that reads them as numbers still gets a value.
        row = _WorkCalendarDataSet.NewRow
        row.Item("Value") = ""
        row.Item("Description") = "       "
        row.Item("MonthsYear") = "0"
        row.Item("DaysYear") = "0"
        row.Item("HoursYear") = "0"
        _WorkCalendarDataSet.Rows.Add(row)

        If Not IsNothing(_WorkCalendar) Then
            Dim i As Integer
            Dim iUpper As Integer

            ' UBound returns the last index, and the loop includes it. For an array of 5 elements,
            ' i runs from 0 to 4.
            iUpper = UBound(_WorkCalendar)
            For i = 0 To iUpper
                ' Slots whose Name is Nothing are skipped, so only named calendars become rows.
                If _WorkCalendar(i).Name IsNot Nothing Then
                    row = _WorkCalendarDataSet.NewRow
                    row.Item("Value") = _WorkCalendar(i).Calendar
                    ' Description combines code and name. For example, Calendar "01" and Name
                    ' "Standard" give "01 - Standard". The combo displays this text and returns
                    ' the bare code as its value.
                    row.Item("Description") = _WorkCalendar(i).Calendar & " - " & _WorkCalendar(i).Name
                    ' The three numeric columns are typed String, so the DataRow stores these
                    ' values as text. Readers must convert them back to numbers.
                    row.Item("MonthsYear") = _WorkCalendar(i).MonthsPerYear
                    row.Item("DaysYear") = _WorkCalendar(i).WorkDays
                    row.Item("HoursYear") = _WorkCalendar(i).HoursPerDay
                    _WorkCalendarDataSet.Rows.Add(row)
                End If
            Next i
        End If

        Dim sSort_Column As String
        Dim sSort_Order As String
        Dim sSort_Item As String
        sSort_Column = ""
        sSort_Order = ""
        sSort_Item = ""

        ' The format "{0} {1}" with " ASC" produces "Description  ASC", with two spaces between
        ' the column name and the direction.
        sSort_Column = "Description"
        sSort_Order = " ASC"
        sSort_Item = "{0} {1}"
        ' Any exception from setting the sort is swallowed, and the view then keeps insertion
        ' order, with the blank row first.
        Try
            _WorkCalendarDataSet.DefaultView.Sort = String.Format(sSort_Item, sSort_Column, sSort_Order)
        Catch ex As Exception

        End Try

        ' Binding to the table makes the combo read its DefaultView, so the list appears in the
        ' sort order set above.
        cboWorkCalendar.DataSource = _WorkCalendarDataSet
        cboWorkCalendar.DisplayMember = "Description"
        cboWorkCalendar.ValueMember = "Value"

        ' Called only after DataSource and DisplayMember are set, so the combo already holds its
        ' bound rows.
        SetDroppedWidth(cboWorkCalendar, "Description", 0, False)

    End Sub

    ''' <summary>
    ''' Fills a fixed three-row table of calculation flags: "", "C" and "E". It is neither sorted
    ''' nor bound here.
    ''' </summary>
    Private Sub PopulateCalcFlag()

        _CalcFlagDataSet.Clear()
        If Not (_CalcFlagColumnsAdded) Then
            _CalcFlagDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _CalcFlagDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _CalcFlagColumnsAdded = True
        End If

        Dim row As DataRow

        row = _CalcFlagDataSet.NewRow
        row.Item("Value") = ""
        ' The blank-value row uses three leading spaces in place of a one-letter code, so its text
        ' lines up with "C - " and "E - ".
        row.Item("Description") = "   - No Edit/Calculate"
        _CalcFlagDataSet.Rows.Add(row)

        row = _CalcFlagDataSet.NewRow
        row.Item("Value") = "C"
        row.Item("Description") = "C - Calculate"
        _CalcFlagDataSet.Rows.Add(row)

        row = _CalcFlagDataSet.NewRow
        row.Item("Value") = "E"
        row.Item("Description") = "E - Edit/No Calculate"
        _CalcFlagDataSet.Rows.Add(row)

    End Sub

    ''' <summary>
    ''' Fixed table of blank, "Y" and "N", left unsorted and unbound here. Clearing it on every call
    ''' keeps repeated calls from duplicating rows.
    ''' </summary>
    Private Sub PopulatePositionBenefits()

        _PosBenefitsDataSet.Clear()
        If Not (_PosBenefitsColumnsAdded) Then
            _PosBenefitsDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _PosBenefitsDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _PosBenefitsColumnsAdded = True
        End If

        Dim row As DataRow

        row = _PosBenefitsDataSet.NewRow
        row.Item("Value") = ""
        row.Item("Description") = "       "
        _PosBenefitsDataSet.Rows.Add(row)

        row = _PosBenefitsDataSet.NewRow
        row.Item("Value") = "Y"
        row.Item("Description") = "Y - Yes"
        _PosBenefitsDataSet.Rows.Add(row)

        row = _PosBenefitsDataSet.NewRow
        row.Item("Value") = "N"
        row.Item("Description") = "N - No"
        _PosBenefitsDataSet.Rows.Add(row)

    End Sub

    ''' <summary>
    ''' Same blank/Y/N table as the position-benefits one, but bound to cboProjOpen. It is not
    ''' sorted, so the list order is blank, Y, N.
    ''' </summary>
    Private Sub PopulateProjectedOpen()

        _ProjectedOpenDataSet.Clear()
        If Not (_ProjectedOpenColumnsAdded) Then
            _ProjectedOpenDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _ProjectedOpenDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _ProjectedOpenColumnsAdded = True
        End If

        Dim row As DataRow

        row = _ProjectedOpenDataSet.NewRow
        row.Item("Value") = ""
        row.Item("Description") = "       "
        _ProjectedOpenDataSet.Rows.Add(row)

        row = _ProjectedOpenDataSet.NewRow
        row.Item("Value") = "Y"
        row.Item("Description") = "Y - Yes"
        _ProjectedOpenDataSet.Rows.Add(row)

        row = _ProjectedOpenDataSet.NewRow
        row.Item("Value") = "N"
        row.Item("Description") = "N - No"
        _ProjectedOpenDataSet.Rows.Add(row)

        cboProjOpen.DataSource = _ProjectedOpenDataSet
        cboProjOpen.DisplayMember = "Description"
        cboProjOpen.ValueMember = "Value"

        SetDroppedWidth(cboProjOpen, "Description", 0, False)

    End Sub

    ''' <summary>
    ''' Fixed blank/Y/N table for job sharing. Unlike PopulateProjectedOpen, it is not bound to a
    ''' combo here.
    ''' </summary>
    Private Sub PopulateJobSharing()

        _JobSharingDataSet.Clear()
        If Not (_JobSharingColumnsAdded) Then
            _JobSharingDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _JobSharingDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _JobSharingColumnsAdded = True
        End If

        Dim row As DataRow

        row = _JobSharingDataSet.NewRow
        row.Item("Value") = ""
        row.Item("Description") = "       "
        _JobSharingDataSet.Rows.Add(row)

        row = _JobSharingDataSet.NewRow
        row.Item("Value") = "Y"
        row.Item("Description") = "Y - Yes"
        _JobSharingDataSet.Rows.Add(row)

        row = _JobSharingDataSet.NewRow
        row.Item("Value") = "N"
        row.Item("Description") = "N - No"
        _JobSharingDataSet.Rows.Add(row)

    End Sub

    ''' <summary>
    ''' Builds the contract-type table from _ContractTypeDictionary, requesting the
    ''' PERPAY.M_CONTRACT_TYPE master file first if the dictionary is empty. Rows are filtered to
    ''' CurrentDistrict and the view is sorted by Description.
    ''' </summary>
    Private Sub PopulateConType()

        ' Waits while another master-file request holds __XDSBusy. DoEvents keeps the message loop
        ' running so the pending work can finish, but it also lets other UI events, including
        ' re-entry into these methods, run during the wait.
        While __XDSBusy
            System.Windows.Forms.Application.DoEvents()
        End While

        ' Claims the shared flag before registering the callback, so a second caller such as
        ' PopulateSenority waits at its own loop.
        __XDSBusy = True

        TELTANORGlobal.RegisterXDSCallBack(_XDSCB)

        Dim bRequested As Boolean = False

        ' The dictionary is fetched only while it is empty. Once filled, later calls reuse it
        ' without a server round trip, even if CurrentDistrict has changed, because the district
        ' filter is applied below.
        If _ContractTypeDictionary.Count <= 0 Then
            QSSXDSProxy.ADDMF("PERPAY.M_CONTRACT_TYPE", " ")
            _requestedContractType = True
            bRequested = True
        Else
            _requestedContractType = False
        End If

        If bRequested Then
            ' Reset before the request, so a True left over from an earlier fetch cannot end the
            ' wait below immediately.
            _masterfilesReceived = False

            System.Windows.Forms.Application.DoEvents()
            QSSXDSProxy.GetRequestedMF()

            ' This loop has no exit other than _masterfilesReceived becoming True. The method
            ' stays here, pumping messages, until that happens.
            While _masterfilesReceived = False
                System.Windows.Forms.Application.DoEvents()
            End While
        Else
            ' Only this path releases __XDSBusy inside the method. On the request path the flag is
            ' left set when the method continues.
            __XDSBusy = False
        End If

        _ContractTypeDataSet.Clear()
        If Not (_ContractTypeColumnsAdded) Then
            _ContractTypeDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _ContractTypeDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _ContractTypeColumnsAdded = True
        End If

        Dim row As DataRow

        row = _ContractTypeDataSet.NewRow
        row.Item("Value") = ""
        row.Item("Description") = "       "
        _ContractTypeDataSet.Rows.Add(row)

        Dim oContractTypeMF As M_CONTRACT_TYPE = Nothing
        For Each oContractTypeMF In _ContractTypeDictionary.Values
            ' Dist is converted to text and trimmed before the comparison, so padding in the
            ' stored value does not block a match with CurrentDistrict. Entries for other
            ' districts are skipped.
            If CurrentDistrict = oContractTypeMF.Dist.ToString.Trim Then
                row = _ContractTypeDataSet.NewRow
                row.Item("Value") = oContractTypeMF.Code
                ' For example, Code "FT" and Name "Full Time" produce "FT - Full Time".
                row.Item("Description") = oContractTypeMF.Code & " - " & oContractTypeMF.Name
                _ContractTypeDataSet.Rows.Add(row)
            End If
        Next

        Dim sSort_Column As String
        Dim sSort_Order As String
        Dim sSort_Item As String
        sSort_Column = ""
        sSort_Order = ""
        sSort_Item = ""

        sSort_Column = "Description"
        sSort_Order = " ASC"
        sSort_Item = "{0} {1}"
        Try
            ' The sort is set on the table's DefaultView, so whatever control later binds to this
            ' table sees the sorted order. A failure here is swallowed, leaving insertion order.
            _ContractTypeDataSet.DefaultView.Sort = String.Format(sSort_Item, sSort_Column, sSort_Order)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Builds one experience table and binds it, plus three independent copies, to four combo
    ''' boxes.
    ''' </summary>
    Private Sub PopulateExperience()

        ' Refetches only when _ExperienceDist differs from CurrentDistrict. Otherwise _Experience
        ' is used as it stands. The empty third argument is passed through unchanged.
        If _ExperienceDist <> CurrentDistrict Then
            GlobalServerCalls.GetExperienceRecords(EntryPoint._MySocketProxy, CurrentDistrict, "")
        End If

        _ExperienceDataSet.Clear()
        If Not (_ExperienceColumnsAdded) Then
            _ExperienceDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _ExperienceDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _ExperienceColumnsAdded = True
        End If

        Dim row As DataRow

        row = _ExperienceDataSet.NewRow
        row.Item("Value") = ""
        row.Item("Description") = "       "
        _ExperienceDataSet.Rows.Add(row)

        If Not IsNothing(_Experience) Then
            Dim i As Integer
            Dim iUpper As Integer

            iUpper = UBound(_Experience)
            For i = 0 To iUpper
                ' Array slots with no Name are skipped. Description uses the same "code - name"
                ' form as the other lookups.
                If _Experience(i).Name IsNot Nothing Then
                    row = _ExperienceDataSet.NewRow
                    row.Item("Value") = _Experience(i).Code
                    row.Item("Description") = _Experience(i).Code & " - " & _Experience(i).Name
                    _ExperienceDataSet.Rows.Add(row)
                End If
            Next i
        End If

        Dim sSort_Column As String
        Dim sSort_Order As String
        Dim sSort_Item As String
        sSort_Column = ""
        sSort_Order = ""
        sSort_Item = ""

        sSort_Column = "Description"
        sSort_Order = " ASC"
        sSort_Item = "{0} {1}"
        Try
            _ExperienceDataSet.DefaultView.Sort = String.Format(sSort_Item, sSort_Column, sSort_Order)
        Catch ex As Exception

        End Try

        cboExperience.DataSource = _ExperienceDataSet
        cboExperience.DisplayMember = "Description"
        cboExperience.ValueMember = "Value"

        SetDroppedWidth(cboExperience, "Description", 0, False)

        ' Each combo gets its own copy. In WinForms, controls bound to the same data source share
        ' one position, so picking a value in one combo would change the others. Copy duplicates
        ' the schema and rows but not the DefaultView sort, which is why the sort is set again on
        ' each copy. The copies are replaced on every call.
        _Experience1DataSet = _ExperienceDataSet.Copy()
        Try
            _Experience1DataSet.DefaultView.Sort = String.Format(sSort_Item, sSort_Column, sSort_Order)
        Catch ex As Exception

        End Try

        _Experience2DataSet = _ExperienceDataSet.Copy()
        Try
            _Experience2DataSet.DefaultView.Sort = String.Format(sSort_Item, sSort_Column, sSort_Order)
        Catch ex As Exception

        End Try

        _Experience3DataSet = _ExperienceDataSet.Copy()
        Try
            _Experience3DataSet.DefaultView.Sort = String.Format(sSort_Item, sSort_Column, sSort_Order)
        Catch ex As Exception

        End Try

        ' Each extra combo is bound to its own copy, never to _ExperienceDataSet, so the four
        ' selections move independently.
        cboExperience1.DataSource = _Experience1DataSet
        cboExperience1.DisplayMember = "Description"
        cboExperience1.ValueMember = "Value"

        SetDroppedWidth(cboExperience1, "Description", 0, False)

        cboExperience2.DataSource = _Experience2DataSet
        cboExperience2.DisplayMember = "Description"
        cboExperience2.ValueMember = "Value"

        SetDroppedWidth(cboExperience2, "Description", 0, False)

        cboExperience3.DataSource = _Experience3DataSet
        cboExperience3.DisplayMember = "Description"
        cboExperience3.ValueMember = "Value"

        SetDroppedWidth(cboExperience3, "Description", 0, False)

    End Sub

    ''' <summary>
    ''' Same request-and-wait pattern as PopulateConType, but for PERPAY.M_SEN_CLASS into
    ''' _SeniorityClassDictionary. It shares __XDSBusy and _masterfilesReceived, so the two methods
    ''' cannot run their fetches at the same time.
    ''' </summary>
    Private Sub PopulateSenority()

        While __XDSBusy
            System.Windows.Forms.Application.DoEvents()
        End While

        __XDSBusy = True

        TELTANORGlobal.RegisterXDSCallBack(_XDSCB)

        Dim bRequested As Boolean = False

        ' The dictionary is requested only when it is empty. A filled dictionary is reused, and
        ' the district filter below selects the rows.
        If _SeniorityClassDictionary.Count <= 0 Then
            QSSXDSProxy.ADDMF("PERPAY.M_SEN_CLASS", " ")
            _requestedSeniority = True
            bRequested = True
        Else
            _requestedSeniority = False
        End If

        If bRequested Then
            ' Cleared before GetRequestedMF, so only a completion that arrives after this request
            ' ends the wait.
            _masterfilesReceived = False

            System.Windows.Forms.Application.DoEvents()
            QSSXDSProxy.GetRequestedMF()

            While _masterfilesReceived = False
                System.Windows.Forms.Application.DoEvents()
            End While
        Else
            ' When no request was made, the busy flag is released here. After a request, this
            ' method leaves it set.
            __XDSBusy = False
        End If

        _SeniorityDataSet.Clear()
        If Not (_SeniorityColumnsAdded) Then
            _SeniorityDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _SeniorityDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _SeniorityColumnsAdded = True
        End If

        Dim row As DataRow

        row = _SeniorityDataSet.NewRow
        row.Item("Value") = ""
        row.Item("Description") = "       "
        _SeniorityDataSet.Rows.Add(row)

        Dim oSeniorityClassMF As M_SEN_CLASS = Nothing
        For Each oSeniorityClassMF In _SeniorityClassDictionary.Values
            ' Compares the trimmed text of Dist with CurrentDistrict, so seniority classes from
            ' other districts are left out.
            If CurrentDistrict = oSeniorityClassMF.Dist.ToString.Trim Then
                row = _SeniorityDataSet.NewRow
                row.Item("Value") = oSeniorityClassMF.Code
                row.Item("Description") = oSeniorityClassMF.Code & " - " & oSeniorityClassMF.Name
                _SeniorityDataSet.Rows.Add(row)
            End If
        Next

        Dim sSort_Column As String
        Dim sSort_Order As String
        Dim sSort_Item As String
        sSort_Column = ""
        sSort_Order = ""
        sSort_Item = ""

        sSort_Column = "Description"
        sSort_Order = " ASC"
        sSort_Item = "{0} {1}"
        Try
            ' The sort is set on the DefaultView of the table. Nothing is bound here, so any later
            ' binding picks up this order.
            _SeniorityDataSet.DefaultView.Sort = String.Format(sSort_Item, sSort_Column, sSort_Order)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Builds the fixed blank/"O"/"R" table and binds it, plus 23 copies, to 24 separate combo
    ''' boxes: the credential, education, subject, skill, test and experience requirement lists.
    ''' </summary>
    Private Sub PopulateRequired()

        _RequiredDataSet.Clear()
        If Not (_RequiredColumnsAdded) Then
            _RequiredDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _RequiredDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _RequiredColumnsAdded = True
        End If

        Dim row As DataRow

        row = _RequiredDataSet.NewRow
        row.Item("Value") = ""
        row.Item("Description") = "       "
        _RequiredDataSet.Rows.Add(row)

        row = _RequiredDataSet.NewRow
        row.Item("Value") = "O"
        row.Item("Description") = "O - Optional"
        _RequiredDataSet.Rows.Add(row)

        row = _RequiredDataSet.NewRow
        row.Item("Value") = "R"
        row.Item("Description") = "R - Required"
        _RequiredDataSet.Rows.Add(row)

        ' Copies are taken only after the three rows are added, so each copy holds all three rows.
        ' Each combo needs its own table so that the 24 selections don't share one binding
        ' position. Every call replaces all the copies.
        _Required2DataSet = _RequiredDataSet.Copy()
        _Required3DataSet = _RequiredDataSet.Copy()
        _Required4DataSet = _RequiredDataSet.Copy()
        _Required5DataSet = _RequiredDataSet.Copy()
        _Required6DataSet = _RequiredDataSet.Copy()
        _Required7DataSet = _RequiredDataSet.Copy()
        _Required8DataSet = _RequiredDataSet.Copy()
        _Required9DataSet = _RequiredDataSet.Copy()
        _Required10DataSet = _RequiredDataSet.Copy()
        _Required11DataSet = _RequiredDataSet.Copy()
        _Required12DataSet = _RequiredDataSet.Copy()
        _Required13DataSet = _RequiredDataSet.Copy()
        _Required14DataSet = _RequiredDataSet.Copy()
        _Required15DataSet = _RequiredDataSet.Copy()
        _Required16DataSet = _RequiredDataSet.Copy()
        _Required17DataSet = _RequiredDataSet.Copy()
        _Required18DataSet = _RequiredDataSet.Copy()
        _Required19DataSet = _RequiredDataSet.Copy()
        _Required20DataSet = _RequiredDataSet.Copy()
        _Required21DataSet = _RequiredDataSet.Copy()
        _Required22DataSet = _RequiredDataSet.Copy()
        _Required23DataSet = _RequiredDataSet.Copy()
        _Required24DataSet = _RequiredDataSet.Copy()

        ' The first combo uses the original table rather than a copy. None of these tables is
        ' sorted, so each list shows blank, O, R in insertion order.
        cboCredReq1.DataSource = _RequiredDataSet
        cboCredReq1.DisplayMember = "Description"
        cboCredReq1.ValueMember = "Value"
        SetDroppedWidth(cboCredReq1, "Description", 0, False)

        cboCredReq2.DataSource = _Required2DataSet
        cboCredReq2.DisplayMember = "Description"
        cboCredReq2.ValueMember = "Value"
        SetDroppedWidth(cboCredReq2, "Description", 0, False)

        cboCredReq3.DataSource = _Required3DataSet
        cboCredReq3.DisplayMember = "Description"
        cboCredReq3.ValueMember = "Value"
        SetDroppedWidth(cboCredReq3, "Description", 0, False)

        ' The education combos continue the numbering at copies 4 to 6; the mapping from combo to
        ' copy number is fixed by these lines.
        cboEdRequired1.DataSource = _Required4DataSet
        cboEdRequired1.DisplayMember = "Description"
        cboEdRequired1.ValueMember = "Value"
        SetDroppedWidth(cboEdRequired1, "Description", 0, False)

        cboEdRequired2.DataSource = _Required5DataSet
        cboEdRequired2.DisplayMember = "Description"
        cboEdRequired2.ValueMember = "Value"
        SetDroppedWidth(cboEdRequired2, "Description", 0, False)

        cboEdRequired3.DataSource = _Required6DataSet
        cboEdRequired3.DisplayMember = "Description"
        cboEdRequired3.ValueMember = "Value"
        SetDroppedWidth(cboEdRequired3, "Description", 0, False)

        cboSubRequired1.DataSource = _Required7DataSet
        cboSubRequired1.DisplayMember = "Description"
        cboSubRequired1.ValueMember = "Value"
        SetDroppedWidth(cboSubRequired1, "Description", 0, False)

        cboSubRequired2.DataSource = _Required8DataSet
        cboSubRequired2.DisplayMember = "Description"
        cboSubRequired2.ValueMember = "Value"
        SetDroppedWidth(cboSubRequired2, "Description", 0, False)

        cboSubRequired3.DataSource = _Required9DataSet
        cboSubRequired3.DisplayMember = "Description"
        cboSubRequired3.ValueMember = "Value"
        SetDroppedWidth(cboSubRequired3, "Description", 0, False)

        cboSubRequired4.DataSource = _Required10DataSet
        cboSubRequired4.DisplayMember = "Description"
        cboSubRequired4.ValueMember = "Value"
        SetDroppedWidth(cboSubRequired4, "Description", 0, False)

        cboSubRequired5.DataSource = _Required11DataSet
        cboSubRequired5.DisplayMember = "Description"
        cboSubRequired5.ValueMember = "Value"
        SetDroppedWidth(cboSubRequired5, "Description", 0, False)

        cboSubRequired6.DataSource = _Required12DataSet
        cboSubRequired6.DisplayMember = "Description"
        cboSubRequired6.ValueMember = "Value"
        SetDroppedWidth(cboSubRequired6, "Description", 0, False)

        ' Skill combos use copies 13 to 15 and test combos use copies 16 to 21. Reusing one copy
        ' for two combos would link their selections.
        cboSkRequired1.DataSource = _Required13DataSet
        cboSkRequired1.DisplayMember = "Description"
        cboSkRequired1.ValueMember = "Value"
        SetDroppedWidth(cboSkRequired1, "Description", 0, False)

        cboSkRequired2.DataSource = _Required14DataSet
        cboSkRequired2.DisplayMember = "Description"
        cboSkRequired2.ValueMember = "Value"
        SetDroppedWidth(cboSkRequired2, "Description", 0, False)

        cboSkRequired3.DataSource = _Required15DataSet
        cboSkRequired3.DisplayMember = "Description"
        cboSkRequired3.ValueMember = "Value"
        SetDroppedWidth(cboSkRequired3, "Description", 0, False)

        cboTestRequired1.DataSource = _Required16DataSet
        cboTestRequired1.DisplayMember = "Description"
        cboTestRequired1.ValueMember = "Value"
        SetDroppedWidth(cboTestRequired1, "Description", 0, False)

        cboTestRequired2.DataSource = _Required17DataSet
        cboTestRequired2.DisplayMember = "Description"
        cboTestRequired2.ValueMember = "Value"
        SetDroppedWidth(cboTestRequired2, "Description", 0, False)

        cboTestRequired3.DataSource = _Required18DataSet
        cboTestRequired3.DisplayMember = "Description"
        cboTestRequired3.ValueMember = "Value"
        SetDroppedWidth(cboTestRequired3, "Description", 0, False)

        cboTestRequired4.DataSource = _Required19DataSet
        cboTestRequired4.DisplayMember = "Description"
        cboTestRequired4.ValueMember = "Value"
        SetDroppedWidth(cboTestRequired4, "Description", 0, False)

        cboTestRequired5.DataSource = _Required20DataSet
        cboTestRequired5.DisplayMember = "Description"
        cboTestRequired5.ValueMember = "Value"
        SetDroppedWidth(cboTestRequired5, "Description", 0, False)

        cboTestRequired6.DataSource = _Required21DataSet
        cboTestRequired6.DisplayMember = "Description"
        cboTestRequired6.ValueMember = "Value"
        SetDroppedWidth(cboTestRequired6, "Description", 0, False)

        ' The last three copies, 22 to 24, go to the experience-requirement combos, which
        ' completes the 24 separate tables.
        cboExpRequired1.DataSource = _Required22DataSet
        cboExpRequired1.DisplayMember = "Description"
        cboExpRequired1.ValueMember = "Value"
        SetDroppedWidth(cboExpRequired1, "Description", 0, False)

        cboExpRequired2.DataSource = _Required23DataSet
        cboExpRequired2.DisplayMember = "Description"
        cboExpRequired2.ValueMember = "Value"
        SetDroppedWidth(cboExpRequired2, "Description", 0, False)

        cboExpRequired3.DataSource = _Required24DataSet
        cboExpRequired3.DisplayMember = "Description"
        cboExpRequired3.ValueMember = "Value"
        SetDroppedWidth(cboExpRequired3, "Description", 0, False)

    End Sub

#End Region

End Class
