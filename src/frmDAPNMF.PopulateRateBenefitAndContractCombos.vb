' Builds the Value/Description lookup tables behind this form's drop-down lists and binds many of
' them to combo boxes. Each populator clears its table, adds the two string columns once (guarded
' by a per-table flag), inserts a blank first row, then adds either fixed codes or master-file
' records for the current district. Contract type and seniority data arrive through an XDS
' request: the method waits on the shared __XDSBusy flag, sends the request, then pumps messages
' until _masterfilesReceived turns True. Experience and bonus records are fetched again only when
' the district (and, for bonus, the year) changes. Combos that need their own selection each get a
' separate copy of a table, because combos bound to one DataTable under the same BindingContext
' share a current position.
Imports System.Math
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Controls.Checkbox
Imports System.ComponentModel
Imports TELTANORSystem.GUI
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.Types
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY

Partial Public Class frmDAPNMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "_IComplicatedMasterFile"


#Region "Populators"

    ''' <summary>
    ''' Fills _dtRateType with a blank row and the four rate codes H, D, M and Y; nothing is bound
    ''' to a control here. Unlike the other tables, the blank row's Value is a single space, not an
    ''' empty string, so code that tests for "no rate type" must compare against " ".
    ''' </summary>
    Private Sub PopulateRateType()

        Call _dtRateType.Clear()
        _dtRateType.Columns.Add("Value", Type.GetType("System.String"))
        _dtRateType.Columns.Add("Description", Type.GetType("System.String"))
        Dim Row As System.Data.DataRow = _dtRateType.NewRow
        Row.Item("Value") = " "
        Row.Item("Description") = ""
        _dtRateType.Rows.Add(Row)

        Row = _dtRateType.NewRow
        Row.Item("Value") = "H"
        Row.Item("Description") = "Hourly"
        _dtRateType.Rows.Add(Row)

        Row = _dtRateType.NewRow
        Row.Item("Value") = "D"
        Row.Item("Description") = "Daily"
        _dtRateType.Rows.Add(Row)

        Row = _dtRateType.NewRow
        Row.Item("Value") = "M"
        Row.Item("Description") = "Monthly"
        _dtRateType.Rows.Add(Row)

        Row = _dtRateType.NewRow
        Row.Item("Value") = "Y"
        Row.Item("Description") = "Yearly"
        _dtRateType.Rows.Add(Row)

    End Sub

    ''' <summary>
    ''' Fills the Yes/No table for position benefits: blank, Y, N, in that order. The table is only
    ''' filled here, not bound to a control.
    ''' </summary>
    Private Sub PopulatePositionBenefits()

        '01/22/2008 - first add the columns if they haven't already been created
        Call _PosBenefitsDataSet.Clear()
        ' DataTable.Clear removes rows but keeps columns, so the flag stops the same column names
        ' from being added twice when the method runs again.
        If _PosBenefitsColumnsAdded = False Then
            _PosBenefitsDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _PosBenefitsDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _PosBenefitsColumnsAdded = True
        End If
        ' The blank row comes first so the combo can show no choice; its Value is an empty string
        ' and its Description is seven spaces.
        Dim Row As System.Data.DataRow = _PosBenefitsDataSet.NewRow
        Row.Item("Value") = ""
        Row.Item("Description") = "       "
        _PosBenefitsDataSet.Rows.Add(Row)

        Row = _PosBenefitsDataSet.NewRow
        Row.Item("Value") = "Y"
        Row.Item("Description") = "Y - Yes"
        _PosBenefitsDataSet.Rows.Add(Row)

        Row = _PosBenefitsDataSet.NewRow
        Row.Item("Value") = "N"
        Row.Item("Description") = "N - No"
        _PosBenefitsDataSet.Rows.Add(Row)

    End Sub
    ''' <summary>
    ''' Same blank/Y/N table as the position-benefits list, but this method also binds the table to
    ''' cboProjOpen.
    ''' </summary>
    Private Sub PopulateProjectedOpen()

        '01/22/2008 - first add the columns if they haven't already been created
        Call _ProjectedOpenDataSet.Clear()
        If _ProjectedOpenColumnsAdded = False Then
            _ProjectedOpenDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _ProjectedOpenDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _ProjectedOpenColumnsAdded = True
        End If
        Dim Row As System.Data.DataRow = _ProjectedOpenDataSet.NewRow
        Row.Item("Value") = ""
        Row.Item("Description") = "       "
        _ProjectedOpenDataSet.Rows.Add(Row)

        Row = _ProjectedOpenDataSet.NewRow
        Row.Item("Value") = "Y"
        Row.Item("Description") = "Y - Yes"
        _ProjectedOpenDataSet.Rows.Add(Row)

        Row = _ProjectedOpenDataSet.NewRow
        Row.Item("Value") = "N"
        Row.Item("Description") = "N - No"
        _ProjectedOpenDataSet.Rows.Add(Row)


        ' The list shows Description ("Y - Yes") and SelectedValue returns Value ("Y", or "" for
        ' the blank row).
        With cboProjOpen
            .DataSource = _ProjectedOpenDataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With
    End Sub
    ''' <summary>
    ''' Builds the blank/Y/N table for job sharing; like the position-benefits table it is filled
    ''' here but not bound.
    ''' </summary>
    Private Sub PopulateJobSharing()

        '01/22/2008 - first add the columns if they haven't already been created
        Call _JobSharingDataSet.Clear()
        If _JobSharingColumnsAdded = False Then
            _JobSharingDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _JobSharingDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _JobSharingColumnsAdded = True
        End If
        Dim Row As System.Data.DataRow = _JobSharingDataSet.NewRow
        Row.Item("Value") = ""
        Row.Item("Description") = "       "
        _JobSharingDataSet.Rows.Add(Row)

        Row = _JobSharingDataSet.NewRow
        Row.Item("Value") = "Y"
        Row.Item("Description") = "Y - Yes"
        _JobSharingDataSet.Rows.Add(Row)

        Row = _JobSharingDataSet.NewRow
        Row.Item("Value") = "N"
        Row.Item("Description") = "N - No"
        _JobSharingDataSet.Rows.Add(Row)


    End Sub

    ''' <summary>
    ''' Loads contract types for the current district into _ContractTypeDataSet and sorts its view
    ''' by Description. Master-file data is requested only when _ContractTypeDictionary is empty, so
    ''' later calls reuse what is already cached. The table is not bound to a control in this
    ''' method.
    ''' </summary>
    Private Sub PopulateConType()

        ' Another XDS request may be in flight; DoEvents keeps the message loop running so that
        ' request can finish and clear the flag before this one starts.
        While __XDSBusy
            System.Windows.Forms.Application.DoEvents()
        End While
        __XDSBusy = True
        ' Registers the form's callback for XDS replies. The wait loop below ends only when
        ' _masterfilesReceived becomes True, which happens outside this method, through code
        ' reached by that reply.
        TELTANORGlobal.RegisterXDSCallBack(_XDSCB)

        Dim GetContractType As Boolean = False
        ' An empty dictionary means nothing has been loaded, so the contract-type master file is
        ' queued with ADDMF; _requestedContractType records whether this call queued it.
        If _ContractTypeDictionary.Count <= 0 Then
            QSSXDSProxy.ADDMF("PERPAY.M_CONTRACT_TYPE", " ")
            _requestedContractType = True
            GetContractType = True
        Else
            _requestedContractType = False
        End If

        'AND call Getrequested mf and wait until received to populate data source
        If GetContractType = True Then
            ' The flag is reset before sending so a True left over from an earlier request cannot
            ' end the wait at once.
            _masterfilesReceived = False
            System.Windows.Forms.Application.DoEvents()
            QSSXDSProxy.GetRequestedMF()
            While _masterfilesReceived = False
                System.Windows.Forms.Application.DoEvents()
            End While
        Else
            ' No request was sent, so the busy flag is released here. When a request was sent,
            ' this method leaves __XDSBusy set, and clearing it is left to whatever handles the
            ' reply.
            __XDSBusy = False
        End If


        '01/22/2008 - first add the columns if they haven't already been created
        _ContractTypeDataSet.Clear()
        If _ContractTypeColumnsAdded = False Then
            _ContractTypeDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _ContractTypeDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _ContractTypeColumnsAdded = True
        End If
        Dim Row As System.Data.DataRow = _ContractTypeDataSet.NewRow
        Row.Item("Value") = ""
        Row.Item("Description") = "       "
        _ContractTypeDataSet.Rows.Add(Row)


        'changeing _contracttypes to type M_CONTRACT_TYPE
        Dim _contracttype As New M_CONTRACT_TYPE

        ' Every dictionary value is cast to M_CONTRACT_TYPE; CType raises InvalidCastException if
        ' any entry is another IMasterfileRetriever type.
        For Each _contractpair As KeyValuePair(Of String, IMasterfileRetriever) In _ContractTypeDictionary
            _contracttype = CType(_contractpair.Value, M_CONTRACT_TYPE)

            'Only add those Contract Types that match the current district code
            If CurrentDistrict = _contracttype.Dist.ToString.Trim Then

                ' Only records whose trimmed Dist equals CurrentDistrict reach this point: a Dist
                ' of "01 " matches a CurrentDistrict of "01". CurrentDistrict itself is not
                ' trimmed. A row for code "AB" named "Annual" shows as "AB - Annual".
                Row = _ContractTypeDataSet.NewRow
                Row.Item("Value") = _contracttype.Code
                Row.Item("Description") = _contracttype.Code & " - " & _contracttype.Name
                _ContractTypeDataSet.Rows.Add(Row)
            End If

        Next

        '04/04/2011 Trying this only to see if it solves the issue of the names not showing.
        Dim strDataSource As String = ""
        Dim strPropertyName As String = ""
        Dim strFormat As String = ""

        ' With these values the sort string becomes "Description  ASC" (two spaces, since
        ' strPropertyName starts with one), which DataView accepts.
        strDataSource = "Description"       ' Column to sort on. Can be changed.
        strPropertyName = " ASC"            ' Sort type: ASC: Ascending. DESC: Descending.
        strFormat = "{0} {1}"               ' Used for displaying the sort order.


        Try
            ' Only the DefaultView is sorted; the Rows collection keeps insertion order, while a
            ' control bound to the table lists rows through the view. If setting Sort throws, the
            ' error is swallowed and the view stays unsorted.
            _ContractTypeDataSet.DefaultView.Sort = String.Format(strFormat, strDataSource, strPropertyName)
        Catch ex As Exception
            'possibly an incompatible data type... let it keep running
        End Try
    End Sub

    ''' <summary>
    ''' Builds the experience list and binds it to four combos: cboExperience and three others, each
    ''' on its own copy.
    ''' </summary>
    Private Sub PopulateExperience()

        ' _Experience is refreshed only when the cached district in _ExperienceDist differs from
        ' CurrentDistrict; otherwise the records loaded earlier are reused.
        If _ExperienceDist <> CurrentDistrict Then
            GetExperienceRecords(EntryPoint._MySocketProxy, CurrentDistrict, "")
        End If

        _ExperienceDataSet.Clear()
        If _ExperienceColumnsAdded = False Then
            _ExperienceDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _ExperienceDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _ExperienceColumnsAdded = True
        End If
        Dim Row As System.Data.DataRow = _ExperienceDataSet.NewRow
        Row.Item("Value") = ""
        Row.Item("Description") = "       "
        _ExperienceDataSet.Rows.Add(Row)

        ' If _Experience is Nothing, the table holds only the blank row. Otherwise UBound gives
        ' the last index, so an array of three entries runs i = 0, 1, 2.
        If IsNothing(_Experience) = False Then

            For i = 0 To UBound(_Experience)

                ' Entries whose Name is Nothing are skipped; all others become rows shaped "Code -
                ' Name".
                If _Experience(i).Name Is Nothing Then
                Else
                    Row = _ExperienceDataSet.NewRow
                    Row.Item("Value") = _Experience(i).Code
                    Row.Item("Description") = _Experience(i).Code & " - " & _Experience(i).Name
                    _ExperienceDataSet.Rows.Add(Row)
                End If

            Next
        End If


        Dim strDataSource As String = ""
        Dim strPropertyName As String = ""
        Dim strFormat As String = ""

        strDataSource = "Description"       ' Column to sort on. Can be changed.
        strPropertyName = " ASC"            ' Sort type: ASC: Ascending. DESC: Descending.
        strFormat = "{0} {1}"               ' Used for displaying the sort order.


        Try
            _ExperienceDataSet.DefaultView.Sort = String.Format(strFormat, strDataSource, strPropertyName)
        Catch ex As Exception
            'possibly an incompatible data type... let it keep running
        End Try

        ' The first combo is bound to the original table; the copies below are taken after it is
        ' filled and sorted, so each starts with the same rows.
        With cboExperience
            .DataSource = _ExperienceDataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        '10/29/2012 Added three new experience codes
        _Experience1DataSet = _ExperienceDataSet.Copy
        ' DataTable.Copy brings over the columns and rows but not the view's sort, so the sort is
        ' set again on each copy. Each call replaces the copies with new tables.
        Try
            _Experience1DataSet.DefaultView.Sort = String.Format(strFormat, strDataSource, strPropertyName)
        Catch ex As Exception
            'possibly an incompatible data type... let it keep running
        End Try

        _Experience2DataSet = _ExperienceDataSet.Copy
        Try
            _Experience2DataSet.DefaultView.Sort = String.Format(strFormat, strDataSource, strPropertyName)
        Catch ex As Exception
            'possibly an incompatible data type... let it keep running
        End Try

        _Experience3DataSet = _ExperienceDataSet.Copy
        Try
            _Experience3DataSet.DefaultView.Sort = String.Format(strFormat, strDataSource, strPropertyName)
        Catch ex As Exception
            'possibly an incompatible data type... let it keep running
        End Try

        ' Each extra experience combo has its own table, so choosing a code in one does not move
        ' the selection in the others.
        With cboExperience1
            .DataSource = _Experience1DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With
        With cboExperience2
            .DataSource = _Experience2DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With
        With cboExperience3
            .DataSource = _Experience3DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

    End Sub
    ''' <summary>
    ''' Same request-and-wait pattern as PopulateConType, for seniority classes from
    ''' PERPAY.M_SEN_CLASS, cached in _SeniorityClassDictionary. The resulting table is sorted but
    ''' not bound here.
    ''' </summary>
    Private Sub PopulateSenority()

        ' Waits for any XDS request already in flight before using the shared busy flag and
        ' callback.
        While __XDSBusy
            System.Windows.Forms.Application.DoEvents()
        End While
        __XDSBusy = True
        TELTANORGlobal.RegisterXDSCallBack(_XDSCB)

        Dim GetSeniority As Boolean = False
        ' The request is queued only if no seniority classes are cached; _requestedSeniority
        ' records whether this call queued it.
        If _SeniorityClassDictionary.Count <= 0 Then
            QSSXDSProxy.ADDMF("PERPAY.M_SEN_CLASS", " ")
            _requestedSeniority = True
            GetSeniority = True
        Else
            _requestedSeniority = False
        End If

        'AND call Getrequested mf and wait until received to populate data source
        If GetSeniority = True Then
            ' Reset before sending so only a new reply ends the wait loop; as in PopulateConType,
            ' __XDSBusy stays set on this path.
            _masterfilesReceived = False
            System.Windows.Forms.Application.DoEvents()
            QSSXDSProxy.GetRequestedMF()
            While _masterfilesReceived = False
                System.Windows.Forms.Application.DoEvents()
            End While
        Else
            __XDSBusy = False
        End If


        '01/22/2008 - first add the columns if they haven't already been created
        _SeniorityDataSet.Clear()
        If _SeniorityColumnsAdded = False Then
            _SeniorityDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _SeniorityDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _SeniorityColumnsAdded = True
        End If
        Dim Row As System.Data.DataRow = _SeniorityDataSet.NewRow
        Row.Item("Value") = ""
        Row.Item("Description") = "       "
        _SeniorityDataSet.Rows.Add(Row)

        Dim _Seniority As New M_SEN_CLASS
        For Each _seniorityPair As KeyValuePair(Of String, IMasterfileRetriever) In _SeniorityClassDictionary
            ' Each entry must be an M_SEN_CLASS or the cast throws; only classes whose trimmed
            ' Dist equals CurrentDistrict become "Code - Name" rows.
            _Seniority = CType(_seniorityPair.Value, M_SEN_CLASS)

            'Only add those Seniority Classes that match the current district code
            If CurrentDistrict = _Seniority.Dist.ToString.Trim Then

                Row = _SeniorityDataSet.NewRow
                Row.Item("Value") = _Seniority.Code
                Row.Item("Description") = _Seniority.Code & " - " & _Seniority.Name
                _SeniorityDataSet.Rows.Add(Row)
            End If

        Next

        Dim strDataSource As String = ""
        Dim strPropertyName As String = ""
        Dim strFormat As String = ""

        strDataSource = "Description"       ' Column to sort on. Can be changed.
        strPropertyName = " ASC"            ' Sort type: ASC: Ascending. DESC: Descending.
        strFormat = "{0} {1}"               ' Used for displaying the sort order.

        Try
            ' Sorts the view by Description as in the other populators; a failure is swallowed and
            ' leaves insertion order.
            _SeniorityDataSet.DefaultView.Sort = String.Format(strFormat, strDataSource, strPropertyName)
        Catch ex As Exception
            'possibly an incompatible data type... let it keep running
        End Try


    End Sub
    ''' <summary>
    ''' Builds the bonus code list and binds five combos, cboBonus1 to cboBonus5, each to its own
    ''' table.
    ''' </summary>
    Private Sub PopulateBonus()

        'Note: After some testing, it was discovered that the system had to go out to the database 
        '   only on an infrequent basis. Thus, the mf data is reloaded only if the district or year has changed.

        If _BonusCodeDist <> CurrentDistrict Or _BonusCodeYear <> CurrentYear2Digits Then
            ' The records are fetched again when either the cached district or the cached
            ' two-digit year differs from the current one; for example, moving from year 11 to 12
            ' in the same district triggers a fetch.
            GetBonusCodeRecords(EntryPoint._MySocketProxy, CurrentDistrict, CurrentYear2Digits)
        End If

        'Start data source
        _BonusCodeDataSet.Clear()
        If _BonusCodeColumnsAdded = False Then
            _BonusCodeDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _BonusCodeDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _BonusCodeColumnsAdded = True
        End If
        Dim Row As System.Data.DataRow = _BonusCodeDataSet.NewRow
        Row.Item("Value") = ""
        Row.Item("Description") = "       "
        _BonusCodeDataSet.Rows.Add(Row)


        ' If _BonusCode is Nothing, only the blank row is added. Unlike the experience list, no
        ' entry is skipped, so one with an empty name still appears as "Code - ".
        If IsNothing(_BonusCode) = False Then
            For i = 0 To UBound(_BonusCode)

                Row = _BonusCodeDataSet.NewRow
                Row.Item("Value") = _BonusCode(i).MpbCode
                Row.Item("Description") = _BonusCode(i).MpbCode & " - " & _BonusCode(i).MpbName
                _BonusCodeDataSet.Rows.Add(Row)


            Next
        End If


        Dim strDataSource As String = ""
        Dim strPropertyName As String = ""
        Dim strFormat As String = ""

        strDataSource = "Description"       ' Column to sort on. Can be changed.
        strPropertyName = " ASC"            ' Sort type: ASC: Ascending. DESC: Descending.
        strFormat = "{0} {1}"               ' Used for displaying the sort order.


        Try
            _BonusCodeDataSet.DefaultView.Sort = String.Format(strFormat, strDataSource, strPropertyName)
        Catch ex As Exception
            'possibly an incompatible data type... let it keep running
        End Try

        ' cboBonus1 uses the original table; the other four combos each get a copy made after this
        ' table is filled and sorted.
        With Me.cboBonus1
            .DataSource = _BonusCodeDataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With


        '01/23/2008 - clone copies of our data sources
        _BonusCode2DataSet = _BonusCodeDataSet.Copy
        ' The copy does not carry the view's sort, so each copy is sorted again before binding.
        Try
            _BonusCode2DataSet.DefaultView.Sort = String.Format(strFormat, strDataSource, strPropertyName)
        Catch ex As Exception
            'possibly an incompatible data type... let it keep running
        End Try

        With cboBonus2
            .DataSource = _BonusCode2DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        _BonusCode3DataSet = _BonusCodeDataSet.Copy
        Try
            _BonusCode3DataSet.DefaultView.Sort = String.Format(strFormat, strDataSource, strPropertyName)
        Catch ex As Exception
            'possibly an incompatible data type... let it keep running
        End Try

        With cboBonus3
            .DataSource = _BonusCode3DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        _BonusCode4DataSet = _BonusCodeDataSet.Copy
        Try
            _BonusCode4DataSet.DefaultView.Sort = String.Format(strFormat, strDataSource, strPropertyName)
        Catch ex As Exception
            'possibly an incompatible data type... let it keep running
        End Try

        With cboBonus4
            .DataSource = _BonusCode4DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        _BonusCode5DataSet = _BonusCodeDataSet.Copy
        Try
            _BonusCode5DataSet.DefaultView.Sort = String.Format(strFormat, strDataSource, strPropertyName)
        Catch ex As Exception
            'possibly an incompatible data type... let it keep running
        End Try

        With cboBonus5
            .DataSource = _BonusCode5DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With


    End Sub
    ''' <summary>
    ''' Builds one blank/Optional/Required table and binds 24 combos to it or to a copy of it, one
    ''' table per combo.
    ''' </summary>
    Private Sub PopulateRequired()

        '02/04/2011 - finish off required combo (also used for acknowledged)
        Call _RequiredDataSet.Clear()
        If _RequiredColumnsAdded = False Then
            _RequiredDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _RequiredDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _RequiredColumnsAdded = True
        End If
        ' Rows go in as blank, O, R; no sort is applied, so every list shows them in that order.
        Dim Row As System.Data.DataRow = _RequiredDataSet.NewRow
        Row.Item("Value") = ""
        Row.Item("Description") = "       "
        _RequiredDataSet.Rows.Add(Row)

        Row = _RequiredDataSet.NewRow
        Row.Item("Value") = "O"
        Row.Item("Description") = "O - Optional"
        _RequiredDataSet.Rows.Add(Row)

        Row = _RequiredDataSet.NewRow
        Row.Item("Value") = "R"
        Row.Item("Description") = "R - Required"
        _RequiredDataSet.Rows.Add(Row)


        ' The 23 copies are taken after all three rows exist; a row added to _RequiredDataSet
        ' after this point would not reach them.
        _Required2DataSet = _RequiredDataSet.Copy
        _Required3DataSet = _RequiredDataSet.Copy
        _Required4DataSet = _RequiredDataSet.Copy
        _Required5DataSet = _RequiredDataSet.Copy
        _Required6DataSet = _RequiredDataSet.Copy
        _Required7DataSet = _RequiredDataSet.Copy
        _Required8DataSet = _RequiredDataSet.Copy
        _Required9DataSet = _RequiredDataSet.Copy
        _Required10DataSet = _RequiredDataSet.Copy
        _Required11DataSet = _RequiredDataSet.Copy
        _Required12DataSet = _RequiredDataSet.Copy
        _Required13DataSet = _RequiredDataSet.Copy
        _Required14DataSet = _RequiredDataSet.Copy
        _Required15DataSet = _RequiredDataSet.Copy
        _Required16DataSet = _RequiredDataSet.Copy
        _Required17DataSet = _RequiredDataSet.Copy
        _Required18DataSet = _RequiredDataSet.Copy
        _Required19DataSet = _RequiredDataSet.Copy
        _Required20DataSet = _RequiredDataSet.Copy
        _Required21DataSet = _RequiredDataSet.Copy
        _Required22DataSet = _RequiredDataSet.Copy
        _Required23DataSet = _RequiredDataSet.Copy
        _Required24DataSet = _RequiredDataSet.Copy

        ' Credential combos 1 to 3 use the original table and copies 2 and 3.
        With Me.cboCredReq1

            .DataSource = _RequiredDataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        With cboCredReq2
            .DataSource = _Required2DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        With cboCredReq3
            .DataSource = _Required3DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        ' Education combos 1 to 3 use copies 4 to 6.
        With Me.cboEdRequired1

            .DataSource = _Required4DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        With cboEdRequired2
            .DataSource = _Required5DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        With cboEdRequired3
            .DataSource = _Required6DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        ' Subject combos 1 to 6 use copies 7 to 12.
        With Me.cboSubRequired1

            .DataSource = _Required7DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        With cboSubRequired2
            .DataSource = _Required8DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        With cboSubRequired3
            .DataSource = _Required9DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        With cboSubRequired4
            .DataSource = _Required10DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        With cboSubRequired5
            .DataSource = _Required11DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        With cboSubRequired6
            .DataSource = _Required12DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        ' The three cboSkRequired combos use copies 13 to 15.
        With Me.cboSkRequired1

            .DataSource = _Required13DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        With cboSkRequired2
            .DataSource = _Required14DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        With cboSkRequired3
            .DataSource = _Required15DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        ' Test combos 1 to 6 use copies 16 to 21.
        With Me.cboTestRequired1

            .DataSource = _Required16DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        With cboTestRequired2
            .DataSource = _Required17DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        With cboTestRequired3
            .DataSource = _Required18DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        With cboTestRequired4
            .DataSource = _Required19DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        With cboTestRequired5
            .DataSource = _Required20DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        With cboTestRequired6
            .DataSource = _Required21DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With


        ' Experience-required combos 1 to 3 use copies 22 to 24, the last of the 24 tables.
        With Me.cboExpRequired1

            .DataSource = _Required22DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        With cboExpRequired2
            .DataSource = _Required23DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        With cboExpRequired3
            .DataSource = _Required24DataSet
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With


    End Sub
#End Region
#End Region

End Class
