' Loads, deletes and lays out a position record on this master-file form, and gathers the lookup
' master files the form needs. A delete removes the selected position from storage, from the main
' form and from the local list. A load clears the screen, then fetches the record, account,
' required and (for "QDBI" servers only) allocation data before resetting Dirty. FormatMainGrid
' builds the distribution and approval grid columns, calling SetupAccountDistributionGrid partway
' so the account column follows the district layout. GetMasterFiles requests the master files and
' pumps messages until background processing ends, while the shared DoneGettingMF handler turns
' each requested master file into a dictionary.
Option Explicit On

Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.Databases
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GUI
Imports QSSNETControls

Partial Public Class frmDAPNMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Methods"

    ''' <summary>
    ''' Takes the position ID from the first six characters of the selector text. It stops without a
    ''' prompt when that is blank, and it stops when the user cancels. Every follow-up step depends
    ''' on _booRecordDeleted, which DeletePositionRecord sets, not on a return value.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim strPositionID As String
        Dim intReturnCode As Integer

        ' Left returns the whole string when it is shorter than six characters, so "AB" gives "AB"
        ' and a blank selection gives "".
        strPositionID = Microsoft.VisualBasic.Left(cboSelectPosition.Text, 6)

        ' Trim makes an all-space prefix count as no selection.
        If strPositionID.Trim = "" Then
            Exit Sub
        End If

        If MessageBox.Show("Are you sure you want to delete this Position?", TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        DeletePositionRecord()

        ' The main form and the local list are updated only after a successful delete. The ID is
        ' held in a local so the closing message can still show it after ClearScreen has run.
        If _booRecordDeleted = True Then
            EntryPoint._mainForm.DeleteRecord(strPositionID, 1)
            RemoveARecord(strPositionID)
            ClearScreen()
            MessageBox.Show("Position " + strPositionID + " was deleted.", TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


    End Sub

    ''' <summary>
    ''' ClearScreen runs before the blank-selection check, so choosing nothing still empties the
    ''' form. GetPositionRecord runs before LoadScreen so the screen shows the freshly fetched
    ''' record.
    ''' </summary>
    Private Sub LoadPositionData()
        ClearScreen()

        If cboSelectPosition.Text.Trim = "" Then
            Exit Sub
        End If

        ' _LoadingPositionData stays True from here until every tab is populated, and is lowered
        ' before Dirty is reset.
        _LoadingPositionData = True
        GetPositionRecord("", "")
        LoadBenefitFlags()
        LoadScreen(False)
        GetPositionAccountRecord("")

        LoadGrdMain()
        ' gets the required tab info
        GetPositionRequiredRecord()
        'loads required tab
        LoadRequiredTab()

        ' Allocation records are fetched and their tab loaded only for the "QDBI" server data
        ' type. For any other type that tab keeps whatever ClearScreen left.
        If EntryPoint._MySocketProxy.ServerDataType = "QDBI" Then
            GetPosAllocationRecords()
            LoadAllocTab()

        End If

        _LoadingPositionData = False
        'After all the items on the form are populated, we need to set dirty = false;
        ' to prevent the save button from saving this record again automatically.
        Dirty = False

        ' When RefreshFTEInfo returns False, LoadEmployeeList is given Nothing instead of a
        ' fetched list.
        If RefreshFTEInfo() = True Then
            GetEmployeeList()
        Else
            LoadEmployeeList(Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Columns are added in a fixed order: Line, Percent, FTE, AcctLookup, Account, Start, End, X
    ''' on grdMain, then Line, Approve, Name, AuditID, AuditDate on grdApproval. Prebuilt columns
    ''' are renamed through index constants right after Add, so each constant must equal the
    ''' position its column lands in. Later lines then refer to the column by its new name.
    ''' </summary>
    Private Sub FormatMainGrid()

        With grdMain

            .GridFont = New Font("Courier New", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            .HeaderFont = New Font("Courier New", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            .Editable = True
            .ReadOnly = False
            .RowHeadersWidth = 25
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing

            .Columns.Add("Line", "Line")
            .Columns.Item("Line").HeaderText = "Ln"
            .Columns.Item("Line").Width = 40
            .Columns.Item("Line").ReadOnly = True
            .Columns.Item("Line").Visible = True
            .Columns.Item("Line").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns.Item("Line").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Line").SortMode = DataGridViewColumnSortMode.NotSortable

            ' The name "Percent" exists only after the next line renames the column at CPercent.
            ' The Width and ReadOnly lines after it rely on that rename.
            .Columns.Add(_PercentCol)
            .Columns.Item(CPercent).Name = "Percent"
            .Columns.Item(CPercent).HeaderText = "Percent"
            .Columns.Item("Percent").Width = 57
            .Columns.Item("Percent").ReadOnly = True
            .Columns.Item("Percent").Visible = True
            .Columns.Item("Percent").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns.Item("Percent").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Percent").SortMode = DataGridViewColumnSortMode.NotSortable

            .Columns.Add("FTE", "FTE")
            .Columns.Item("FTE").HeaderText = "FTE"
            .Columns.Item("FTE").Width = 54
            .Columns.Item("FTE").ReadOnly = True
            .Columns.Item("FTE").Visible = True
            .Columns.Item("FTE").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns.Item("FTE").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("FTE").SortMode = DataGridViewColumnSortMode.NotSortable

            .Columns.Add(_LookupCol)
            .Columns.Item(CAccountLookup).Name = "AcctLookup"
            .Columns.Item(CAccountLookup).HeaderText = ""
            .Columns.Item("AcctLookup").Width = 20
            .Columns.Item("AcctLookup").ReadOnly = False
            .Columns.Item("AcctLookup").Visible = True
            .Columns.Item("AcctLookup").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("AcctLookup").SortMode = DataGridViewColumnSortMode.NotSortable
            'Account distribution requires a district
            SetupAccountDistributionGrid()

            ' SetupAccountDistributionGrid has already run, so _MyDistrictFound and _MyDistRecord
            ' are ready to choose this column's header.
            .Columns.Add(_AcctCol)
            .Columns.Item(CAccount).Name = "Account"
            ' Without a district the header is the plain word "Account"; with one it is the
            ' district record's AcctTitle.
            If _MyDistrictFound = False Then
                .Columns.Item(CAccount).HeaderText = "Account"
            Else
                .Columns.Item(CAccount).HeaderText = _MyDistRecord.AcctTitle
            End If

            .Columns.Item("Account").Width = 345
            .Columns.Item("Account").ReadOnly = True
            .Columns.Item("Account").Visible = True
            .Columns.Item("Account").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns.Item("Account").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' just to be sure the 1 pt padding was still coming through.
            .Columns.Item("Account").HeaderCell.Style.Padding = New System.Windows.Forms.Padding(0)
            'end padding hack.

            PadAccountClassColumn(.Columns.Item("Account"))
            .Columns("Account").SortMode = DataGridViewColumnSortMode.NotSortable
            ' Start and End are configured on the column objects before Add, unlike the other
            ' columns. The result is the same kind of settings applied through the grid.
            With _StartCol
                .Name = "Start"
                .HeaderText = "Start"
                .Width = 100
                .ReadOnly = True
                .Visible = True
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
            .Columns.Add(_StartCol)
            .Columns("Start").SortMode = DataGridViewColumnSortMode.NotSortable
            With _EndCol
                .Name = "End"
                .HeaderText = "End"
                .Width = 100
                .ReadOnly = True
                .Visible = True
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
            .Columns.Add(_EndCol)
            .Columns("End").SortMode = DataGridViewColumnSortMode.NotSortable
            ' Clear drops the rows on every call but leaves the columns. The _XColColumnsAdded
            ' guard adds the schema only once, because adding "Value" to a DataTable that already
            ' has it throws.
            _XColDataSet.Clear()
            If _XColColumnsAdded = False Then
                _XColDataSet.Columns.Add("Value", Type.GetType("System.String"))
                _XColDataSet.Columns.Add("Description", Type.GetType("System.String"))
                _XColColumnsAdded = True
            End If

            Dim dtr As DataRow
            dtr = _XColDataSet.NewRow()

            ' The X column offers two choices: the stored value "" shown as a single space, and
            ' "X" shown as "X".
            dtr.Item("Value") = ""
            dtr.Item("Description") = " "
            _XColDataSet.Rows.Add(dtr)
            dtr = _XColDataSet.NewRow()
            dtr.Item("Value") = "X"
            dtr.Item("Description") = "X"
            _XColDataSet.Rows.Add(dtr)

            ' Because the column is bound this way, the cell stores Value and displays
            ' Description, so a cell holds either "" or "X".
            _XCol.DataSource = _XColDataSet
            _XCol.DisplayMember = "Description"
            _XCol.ValueMember = "Value"


            .Columns.Add(_XCol)

            .Columns.Item(CXColumn).Name = "X"
            .Columns.Item(CXColumn).HeaderText = "X"

            .Columns.Item("X").Width = 35
            .Columns.Item("X").ReadOnly = True
            .Columns.Item("X").Visible = True
            .Columns.Item("X").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("X").SortMode = DataGridViewColumnSortMode.NotSortable
        End With

        'Format Approval grid

        With grdApproval
            ' With AutoGenerateColumns off, binding shows only the columns defined below. Each of
            ' those maps to its field through DataPropertyName (gLine, gApprove, gName, gAuditID,
            ' gAuditDate).
            .AutoGenerateColumns = False
            ' AutoTabInReadOnlyCell is switched on only when no debugger is attached.
            If System.Diagnostics.Debugger.IsAttached = False Then
                .AutoTabInReadOnlyCell = True
            End If
            .GridFont = New Font("Courier New", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            .HeaderFont = New Font("Courier New", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

            .Editable = True
            .ReadOnly = False
            .AllowUserToOrderColumns = False
            .AllowAddNew = False
            .RowHeadersWidth = 25
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing

            .Columns.Add("Line", "Line")
            .Columns.Item("Line").HeaderText = "Ln"
            .Columns.Item("Line").Width = 25
            .Columns.Item("Line").ReadOnly = True
            .Columns.Item("Line").Visible = True
            .Columns("Line").SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns.Item("Line").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns.Item("Line").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns.Item("Line").DataPropertyName = "gLine"
            ' The approval lookup table has four codes: blank, A, R and X. The Key holds the
            ' stored code and the Description holds the text shown, for example "A" is shown as "A
            ' - Approved".
            Dim dt As New DataTable
            With dt

                .Clear()
                .Columns.Add("Key", Type.GetType("System.String"))
                .Columns.Add("Description", Type.GetType("System.String"))

                Dim dr As DataRow = .NewRow
                dr("Key") = ""
                dr("Description") = ""
                .Rows.Add(dr)
                dr = .NewRow
                dr("Key") = "A"
                dr("Description") = "A - Approved"
                .Rows.Add(dr)
                dr = .NewRow
                dr("Key") = "R"
                dr("Description") = "R - Require Approval"
                .Rows.Add(dr)
                dr = .NewRow
                dr("Key") = "X"
                dr("Description") = "X - Not Approved"
                .Rows.Add(dr)
            End With

            ' The drop-down list is 200 wide even though the column is 35 wide.
            With _ApprovCol
                .DataSource = dt
                .ValueMember = "Key"
                .DisplayMember = "Description"
                .DropDownWidth = 200
            End With
            .Columns.Add(_ApprovCol)
            ' Line is the first column, so _ApprovCol lands second, and CApprove must index that
            ' position for the rename to hit the right column.
            .Columns.Item(CApprove).Name = "Approve"
            .Columns.Item(CApprove).HeaderText = ""
            .Columns.Item("Approve").Width = 35
            .Columns.Item("Approve").ReadOnly = False
            .Columns.Item("Approve").Visible = True
            .Columns.Item("Approve").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns.Item("Approve").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns.Item("Approve").DataPropertyName = "gApprove"

            .Columns.Add("Name", "Name")
            .Columns.Item("Name").HeaderText = "Name"
            .Columns.Item("Name").Width = 312
            .Columns.Item("Name").ReadOnly = True
            .Columns.Item("Name").Visible = True
            .Columns("Name").SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns.Item("Name").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns.Item("Name").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns.Item("Name").DataPropertyName = "gName"

            .Columns.Add("AuditID", "AuditID")
            .Columns.Item("AuditID").HeaderText = "Audit ID"
            .Columns.Item("AuditID").Width = 100
            .Columns.Item("AuditID").ReadOnly = True
            .Columns.Item("AuditID").Visible = True
            .Columns("AuditID").SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns.Item("AuditID").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns.Item("AuditID").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns.Item("AuditID").DataPropertyName = "gAuditID"

            .Columns.Add("AuditDate", "AuditDate")
            .Columns.Item("AuditDate").HeaderText = "Audit Date"
            .Columns.Item("AuditDate").Width = 100
            .Columns.Item("AuditDate").ReadOnly = True
            .Columns.Item("AuditDate").Visible = True
            .Columns("AuditDate").SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns.Item("AuditDate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns.Item("AuditDate").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns.Item("AuditDate").DataPropertyName = "gAuditDate"

        End With
    End Sub

    ''' <summary>
    ''' Does nothing unless a district was found. Otherwise it copies the district's account layout
    ''' into the grid's account class, field by field, and only then calls Setup. It then hands the
    ''' district record to the grid and prepares the account lookup control.
    ''' </summary>
    Private Sub SetupAccountDistributionGrid()
        If _MyDistrictFound = True Then
            With grdMain.GlobalAccountClass
                .ClearAcctInfo()
                .AllowQuestionMark = False
                .AllowLookUp = False
                .AllowDropList = False

                .FldCount = _MyDistRecord.AcNoFields
                Dim intCount As Integer
                ' The loop runs from 0 To AcNoFields inclusive. An AcNoFields of 3 therefore sets
                ' indexes 0 through 3, which is four entries, while FldCount is set to 3.
                For intCount = 0 To _MyDistRecord.AcNoFields
                    .FldLen(intCount) = _MyDistRecord.AcFieldLen(intCount)
                    .FldDelimiter(intCount) = CChar(_MyDistRecord.AcFieldDelim(intCount))
                    .FldDefaultFillChar(intCount) = " "
                    ' UCase makes "a" match as well. Any other field type, including blank, is
                    ' treated as numeric.
                    If UCase(_MyDistRecord.AcFieldType(intCount)) = "A" Then
                        .FldNumeric(intCount) = False
                    Else
                        .FldNumeric(intCount) = True
                    End If
                Next
                ' The preset is AcctclassLen spaces. For example, a length of 12 gives twelve
                ' spaces as the starting value for all fields.
                Dim strTemp As String
                strTemp = ""
                strTemp = strTemp.PadRight(_MyDistRecord.AcctclassLen, " "c)
                .FldPresetAllFields = strTemp
                .Setup()
            End With

            grdMain.GlobalGLDSYSDistrict = _MyDistRecord

            SetUpAccountLookup(internalAcctControl)
        End If
    End Sub

    ''' <summary>
    ''' Runs without an instance, so the request flags and dictionaries it touches are shared
    ''' members. For each master file still flagged as requested, it builds a dictionary through
    ''' SetupMF and ReturnMFAsObjectDictionary, then lowers the flag so a later completion does not
    ''' rebuild that file. After all requested files are handled it lowers __XDSBusy, marks
    ''' _masterfilesReceived, and pumps pending messages.
    ''' </summary>
    Private Shared Sub _XDSCB_DoneGettingMF(ByVal sender As Object) Handles _XDSCB.DoneGettingMF

        Dim objDictionary As New Dictionary(Of String, Object)

        If _requestedContractType = True Then
            ' The single objDictionary is reused for every master file, so it is cleared before
            ' each SetupMF to keep entries from the previous file out.
            objDictionary.Clear()
            QSSXDSProxy.SetupMF("PERPAY.M_CONTRACT_TYPE", "CONTRACT1", objDictionary, "Code", "No", _
                        "YES", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "")

            _ContractTypeDictionary = QSSXDSProxy.ReturnMFAsObjectDictionary(objDictionary, New PERPAY.M_CONTRACT_TYPE, EntryPoint._MySocketProxy.ServerDataType)
            _requestedContractType = False
        End If

        If _requestedSeniority = True Then
            objDictionary.Clear()
            QSSXDSProxy.SetupMF("PERPAY.M_SEN_CLASS", "SENIOR1", objDictionary, "Code", "No", _
                        "YES", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "")

            _SeniorityClassDictionary = QSSXDSProxy.ReturnMFAsObjectDictionary(objDictionary, New PERPAY.M_SEN_CLASS, EntryPoint._MySocketProxy.ServerDataType)
            _requestedSeniority = False
        End If

        If _requestedCredentials = True Then
            objDictionary.Clear()
            QSSXDSProxy.SetupMF("PERPAY.M_CREDENTIAL", "CREDENT1", objDictionary, "Code", "No", _
                        "YES", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "")

            _CredentialsTypeDictionary = QSSXDSProxy.ReturnMFAsObjectDictionary(objDictionary, New PERPAY.M_CREDENTIAL, EntryPoint._MySocketProxy.ServerDataType)
            _requestedCredentials = False
        End If

        If _requestedDegree = True Then
            objDictionary.Clear()
            QSSXDSProxy.SetupMF("PERPAY.M_DEGREE_TYPE", "DEGREE1", objDictionary, "Code", "No", _
                        "YES", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "")
            _DegreeDictionary = QSSXDSProxy.ReturnMFAsObjectDictionary(objDictionary, New PERPAY.M_DEGREE_TYPE, EntryPoint._MySocketProxy.ServerDataType)
            _requestedDegree = False
        End If

        If _requestedProgram = True Then
            objDictionary.Clear()
            QSSXDSProxy.SetupMF("PERPAY.M_PROGRAM_GRAD", "PROGRAD1", objDictionary, "Code", "No", _
                        "YES", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "")

            _ProgramGradDictionary = QSSXDSProxy.ReturnMFAsObjectDictionary(objDictionary, New PERPAY.M_PROGRAM_GRAD, EntryPoint._MySocketProxy.ServerDataType)
            _requestedProgram = False
        End If

        If _requestedSubject = True Then
            objDictionary.Clear()
            QSSXDSProxy.SetupMF("PERPAY.M_SUBJECT", "SUBJECT1", objDictionary, "Code", "No", _
                        "YES", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "")

            _SubjectDictionary = QSSXDSProxy.ReturnMFAsObjectDictionary(objDictionary, New PERPAY.M_SUBJECT, EntryPoint._MySocketProxy.ServerDataType)
            _requestedSubject = False
        End If

        If _requestedSkills = True Then
            objDictionary.Clear()
            QSSXDSProxy.SetupMF("PERPAY.M_SKILL_CODE", "SKILL1", objDictionary, "Code", "No", _
                        "YES", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "")

            _SkillDictionary = QSSXDSProxy.ReturnMFAsObjectDictionary(objDictionary, New PERPAY.M_SKILL_CODE, EntryPoint._MySocketProxy.ServerDataType)
            _requestedSkills = False
        End If

        ' The busy flag is lowered only after every requested dictionary has been built, so a
        ' waiter released by it sees complete data.
        __XDSBusy = False

        _masterfilesReceived = True
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Shows the wait form, asks each Populate routine for its master file, and then blocks in a
    ''' DoEvents loop. The loop keeps the UI thread pumping messages so completion events can still
    ''' run. SetBackgroundCombosToDataSource comes after the loop so the combos are bound only once
    ''' _backgroundworkerprocessing is False.
    ''' </summary>
    Private Sub GetMasterFiles()
        'Start the calls to retrieve the masterfiles, then block until we get them

        frmWait.WaitMessage = "Synchronizing masterfiles for first time run, please wait..."
        ' Any exception from showing the wait form is swallowed, so loading goes on without it.
        ' Closing it at the end is guarded the same way.
        Try
            If frmWait.Visible = False Then
                frmWait.Show(Me)
            End If
        Catch ex As Exception

        End Try

        ' Request masterfiles
        PopulateJobCode()
        PopulateJobCategory()
        PopulateLocation()
        PopulateWorkCalendar()
        PopulateProjectedOpen()
        PopulateBonus()
        PopulateExperience()
        PopulateRequired()
        PopulateTestInfo()
        PopulateFiscalYear()

        While _backgroundworkerprocessing = True
            Application.DoEvents()
        End While

        SetBackgroundCombosToDataSource()

        Try
            frmWait.Close()
        Catch ex As Exception

        End Try


    End Sub


#End Region


End Class
