Option Explicit On

Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.Databases
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations

Partial Public Class frmDAPMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile
    Implements IDataForm

    ''' <summary>
    ''' Index of the tab that was selected last, kept by TabAddresses_SelectedIndexChanged.
    ''' </summary>
    Private _LastTabEntered As Integer

#Region "Methods"

    ''' <summary>
    ''' Deletion runs only after a non-blank ID and an OK answer, and only when DeletePositionRecord
    ''' sets _booRecordDeleted does the form update the main form, its own position list and the
    ''' screen. IDataForm_DeleteData calls this and then returns that same flag.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim strPositionID As String

        ' The position ID is the first 6 characters of the combo text. It is read before
        ' ClearScreen so the later calls and the message still have it.
        strPositionID = Microsoft.VisualBasic.Left(cboSelectPosition.Text, 6)

        ' A combo text that is empty or all spaces means no position is chosen, so the method
        ' returns before asking the user.
        If strPositionID.Trim = "" Then
            Exit Sub
        End If

        ' Choosing Cancel returns before DeletePositionRecord runs. Only OK goes on to the delete.
        If MessageBox.Show("Are you sure you want to delete this Position?", TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        ' DeletePositionRecord reports success through _booRecordDeleted.
        DeletePositionRecord()

        ' The follow-up steps run in a fixed order. The main form is told first, then the local
        ' list entry is removed, then the screen is cleared, and the confirmation message comes
        ' last.
        If _booRecordDeleted = True Then
            ' The ID goes to the main form's DeleteRecord together with the literal 1, which is
            ' passed as it stands.
            EntryPoint._mainForm.DeleteRecord(strPositionID, 1)
            RemoveARecord(strPositionID)
            ClearScreen()
            MessageBox.Show("Position " + strPositionID + " was deleted.", TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' The position is loaded in three fetch-and-show pairs: the position record, the account
    ''' record and the required record. Each fetch runs right before the steps that display it.
    ''' IDataForm_GetData calls this whenever a caller asks the form for data.
    ''' </summary>
    Private Sub LoadPositionData()
        ' A blank selection leaves an empty form instead of the previous position's data.
        ClearScreen()

        If cboSelectPosition.Text.Trim = "" Then
            Exit Sub
        End If

        ' LoadBenefitFlags and LoadScreen follow GetPositionRecord. LoadScreen reads
        ' _PositionRecord, so the record must be fetched before the fields are filled.
        GetPositionRecord()
        LoadBenefitFlags()
        LoadScreen()
        GetPositionAccountRecord()
        LoadGrid()
        GetPositionRequiredRecord()
        LoadRequiredTab()

        'After all the items on the form are populated, we need to set dirty = false;
        ' to prevent the save button from saving this record again automatically.
        Dirty = False

        ' The FTE and employee-list step runs after Dirty is cleared. When RefreshFTEInfo returns
        ' True, the employee list is fetched. Otherwise LoadEmployeeList is given Nothing.
        If RefreshFTEInfo() = True Then
            GetEmployeeList()
        Else
            LoadEmployeeList(Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Fills the header and the other position fields from _PositionRecord, the reverse of Save.
    ''' </summary>
    Private Sub LoadScreen()
        ' With no record there is nothing to show, and the controls keep their current values.
        ' _MySetup is True only while the controls below are being filled.
        If _PositionRecord Is Nothing Then Exit Sub
        _MySetup = True
        With _PositionRecord
            ' Numeric codes are padded with leading zeros. For example, Code 42 shows as "000042",
            ' and a JobCat of 7 becomes "0007" for the category combo.
            Me.txtPosition.Text = .Code.ToString().PadLeft(6, "0"c)
            Me.txtName.Text = .Name
            Me.txtAbbr.Text = .NameAbbr
            ' Combo values are zero-padded strings, so the numeric codes are padded the same way.
            Me.cboJobCode.SelectedValue = .JobCode.ToString().PadLeft(6, "0"c)
            ' When the padded code is not among the combo's values, SelectedValue stays Nothing.
            ' The code is then handed to AddNotOnFileToCombo along with that combo's table and a
            ' label so the stored value can still be shown. The trailing string array is three
            ' blanks here, three zeros for the work calendar and Nothing for the other combos.
            If Me.cboJobCode.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboJobCode, _JobCodeDataSet, .JobCode.ToString().PadLeft(6, "0"c), "**Not on file**", New String() {"", "", ""})
            Me.cboCategory.SelectedValue = .JobCat.ToString().PadLeft(4, "0"c)
            If Me.cboCategory.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboCategory, _JobCategoriesDataSet, .JobCat.ToString().PadLeft(4, "0"c), "**Not on file**", Nothing)
            ' The supervising position goes to the district/position control as an unpadded
            ' string.
            Me.UcD_Dist_Position1.PositionNumber = .SupPos.ToString()
            Me.txtComment.Text = .Comment
            ' No not-on-file fallback follows this assignment. A code that is missing from the
            ' absence location list leaves that combo with no selected value.
            Me.cboAbsenceLoc.SelectedValue = .AbtLoc.ToString().PadLeft(4, "0"c)
            ' Each date goes through SetDateControl rather than being assigned straight to the
            ' picker.
            SetDateControl(Me.dtpBoardApprDate, .BoardDate)
            SetDateControl(Me.dtpPosStart, .StartDate)
            SetDateControl(Me.dtpPosEnd, .EndDate)
            SetDateControl(Me.dtpAppOpen, .ApplOpenDate)
            SetDateControl(Me.dtpAppClose, .ApplCloseDate)
            ' Status, rollover, calculate flag, position benefits, projected open and job sharing
            ' are matched on their raw values with no padding. Their fallback label is _IV rather
            ' than "**Not on file**".
            Me.cboStatus.SelectedValue = .PositionStatus
            If Me.cboStatus.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboStatus, _StatusDataTable, .PositionStatus, _IV, Nothing)
            Me.cboRollover.SelectedValue = .RolloverStatus
            If Me.cboRollover.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboRollover, _RolloverDataSet, .RolloverStatus, _IV, Nothing)
            Me.cboLocation.SelectedValue = .Location.ToString.PadLeft(4, "0"c)
            If Me.cboLocation.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboLocation, _LocationDataSet, .Location.ToString().PadLeft(4, "0"c), "**Not on file**", Nothing)
            ' The work calendar value is matched as a plain string, not padded like the location
            ' codes.
            Me.cboWorkCalendar.SelectedValue = .WorkCalendar.ToString
            If Me.cboWorkCalendar.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboWorkCalendar, _WorkCalendarDataSet, .WorkCalendar.ToString, "**Not on file**", New String() {"0", "0", "0"})
            Me.txtMonthYear.ClipText = .MonthsYear.ToString
            Me.txtDaysYear.ClipText = .DaysYear.ToString
            Me.txtHoursDay.ClipText = .HoursDay.ToString
            Me.txtDaysWeek.ClipText = .DaysWeek
            Me.txtWorkShift.Text = .Shift
            Me.txtMaxOverlap.Text = .MaxOverlapDays.ToString()
            ' JobFte fills both txtFTE and qmbJobFTE. FteMultiplier fills both the position field
            ' and the employee-list copy, and the flag below sets both the checkbox and the
            ' employee-list label, so the two views agree after a load.
            Me.txtFTE.ClipText = .JobFte.ToString
            Me.txtFTEMultiplier.ClipText = .FteMultiplier.ToString()
            Me.txtEmpListFTEMult.ClipText = .FteMultiplier.ToString
            ' Only "Y", after trimming, turns the multiplier on.
            If .Rfu2 IsNot Nothing AndAlso .Rfu2.Trim = "Y" Then
                Me.chkMultiplierEnabled.Checked = True
                Me.lblEmpListMultiEnabled.Text = "FTE Multiplier Enabled: Yes"
            Else
                Me.chkMultiplierEnabled.Checked = False
                Me.lblEmpListMultiEnabled.Text = "FTE Multiplier Enabled: No"
            End If
            Me.qmbJobFTE.ClipText = .JobFte.ToString
            ' The salary placement is set as three separate properties: schedule, range and step.
            Me.Placement1.SalarySchedule = .SchedNo
            Me.Placement1.Range = .SchedRange
            Me.Placement1.Step = .SchedStep
            Me.cboCalculateFlag.SelectedValue = .CalcFlag
            If Me.cboCalculateFlag.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboCalculateFlag, _CalcFlagDataSet, .CalcFlag, _IV, Nothing)
            Me.txtProjectionAmt.ClipText = .BudgetPay.ToString
            Me.cboPosBenefits.SelectedValue = .UsePosForBens
            If Me.cboPosBenefits.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboPosBenefits, _PosBenefitsDataSet, .UsePosForBens, _IV, Nothing)
            Me.cboProjOpen.SelectedValue = .DontProjOpen
            If Me.cboProjOpen.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboProjOpen, _ProjectedOpenDataSet, .DontProjOpen, _IV, Nothing)
            Me.cboJobSharing.SelectedValue = .DisallowJobSharing
            If Me.cboJobSharing.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboJobSharing, _JobSharingDataSet, .DisallowJobSharing, _IV, Nothing)
            Me.cboContractType.SelectedValue = .ContractType
            If Me.cboContractType.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboContractType, _ContractTypeDataSet, .ContractType, "**Not on file**", Nothing)
            Me.cboExperience.SelectedValue = .ExperienceType
            If Me.cboExperience.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboExperience, _ExperienceDataSet, .ExperienceType, "**Not on file**", Nothing)
            Me.cboSeniority.SelectedValue = .SeniorityClass
            If Me.cboSeniority.SelectedValue Is Nothing Then AddNotOnFileToCombo(Me.cboSeniority, _SeniorityDataSet, .SeniorityClass, "**Not on file**", Nothing)
        End With
        ' The flag is lowered only after the last combo has been filled.
        _MySetup = False
    End Sub

    ''' <summary>
    ''' Columns are built in a fixed order for grdMain: Line, Percent, FTE, AcctLookup, Account,
    ''' Start, End, X. Then the approval grid gets Line, Approve, Name, AuditID and AuditDate. Each
    ''' grdMain column is made not sortable, so rows always stay in line order.
    ''' </summary>
    Private Sub FormatMainGrid()

        With grdMain

            ' Courier New is a fixed-width font. Account strings made of fixed-length segments
            ' therefore line up character for character from row to row.
            .GridFont = New Font("Courier New", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            .HeaderFont = New Font("Courier New", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            .Editable = True
            .ReadOnly = False
            .RowHeadersWidth = 25
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing

            ' The line number is display-only and right-aligned like the other numeric columns.
            .Columns.Add("Line", "Line")
            .Columns.Item("Line").HeaderText = "Ln"
            .Columns.Item("Line").Width = 40
            .Columns.Item("Line").ReadOnly = True
            .Columns.Item("Line").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Line").SortMode = DataGridViewColumnSortMode.NotSortable

            ' Prebuilt column objects such as _PercentCol and _LookupCol are added first and then
            ' located through their C-named constants to set the grid name and header.
            .Columns.Add(_PercentCol)
            .Columns.Item(CPercent).Name = "Percent"
            .Columns.Item(CPercent).HeaderText = "Percent"
            .Columns.Item("Percent").Width = 57
            .Columns.Item("Percent").ReadOnly = True
            .Columns.Item("Percent").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Percent").SortMode = DataGridViewColumnSortMode.NotSortable

            .Columns.Add("FTE", "FTE")
            .Columns.Item("FTE").Width = 54
            .Columns.Item("FTE").ReadOnly = True
            .Columns.Item("FTE").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("FTE").SortMode = DataGridViewColumnSortMode.NotSortable

            .Columns.Add(_LookupCol)
            .Columns.Item(CAccountLookup).Name = "AcctLookup"
            .Columns.Item(CAccountLookup).HeaderText = ""
            .Columns.Item("AcctLookup").Width = 20
            .Columns("AcctLookup").SortMode = DataGridViewColumnSortMode.NotSortable

            ' The columns start read-only; EnableDisableGrid opens them by mode and account security.
            'Account distribution requires a district
            If _MyDistrictFound = True Then
                ' The account class is configured entirely from the district record: field count,
                ' per-field length and delimiter, a blank fill character, and numeric unless the
                ' field type is "A". UCase makes that check case-insensitive, so "a" gives an
                ' alphanumeric field and "N" gives a numeric one. Question marks, lookups and drop
                ' lists are turned off, the preset is a run of spaces as long as AcctclassLen, and
                ' Setup runs only after every field setting is in place.
                With .GlobalAccountClass
                    .ClearAcctInfo()
                    .AllowQuestionMark = False
                    .AllowLookUp = False
                    .AllowDropList = False
                    .FldCount = _MyDistRecord.AcNoFields
                    For intCount As Integer = 0 To _MyDistRecord.AcNoFields
                        .FldLen(intCount) = _MyDistRecord.AcFieldLen(intCount)
                        .FldDelimiter(intCount) = CChar(_MyDistRecord.AcFieldDelim(intCount))
                        .FldDefaultFillChar(intCount) = " "
                        .FldNumeric(intCount) = UCase(_MyDistRecord.AcFieldType(intCount)) <> "A"
                    Next
                    .FldPresetAllFields = "".PadRight(_MyDistRecord.AcctclassLen, " "c)
                    .Setup()
                End With
                ' The grid also keeps the district record itself.
                .GlobalGLDSYSDistrict = _MyDistRecord
            End If

            ' The Account column is added only after the account class setup above, and
            ' PadAccountClassColumn is applied once its width and header are set.
            .Columns.Add(_AcctCol)
            .Columns.Item(CAccount).Name = "Account"
            ' When a district is found, the header uses the district's own account title.
            If _MyDistrictFound = False Then
                .Columns.Item(CAccount).HeaderText = "Account"
            Else
                .Columns.Item(CAccount).HeaderText = _MyDistRecord.AcctTitle
            End If
            .Columns.Item("Account").Width = 345
            .Columns.Item("Account").ReadOnly = True
            .Columns.Item("Account").HeaderCell.Style.Padding = New System.Windows.Forms.Padding(0)
            PadAccountClassColumn(.Columns.Item("Account"))
            .Columns("Account").SortMode = DataGridViewColumnSortMode.NotSortable

            ' The Start and End column objects are named and sized before they are added. Later
            ' lines can then find them by name straight away.
            With _StartCol
                .Name = "Start"
                .HeaderText = "Start"
                .Width = 100
            End With
            .Columns.Add(_StartCol)
            .Columns("Start").SortMode = DataGridViewColumnSortMode.NotSortable
            With _EndCol
                .Name = "End"
                .HeaderText = "End"
                .Width = 100
            End With
            .Columns.Add(_EndCol)
            .Columns("End").SortMode = DataGridViewColumnSortMode.NotSortable

            ' The X list holds two rows, blank and "X"; the columns are added once per form.
            _XColDataSet.Clear()
            ' Clear removes only the rows, so the table is refilled on every call without doubling
            ' them. The flag stops Value and Description from being added twice, since a DataTable
            ' rejects a second column with the same name.
            If _XColColumnsAdded = False Then
                _XColDataSet.Columns.Add("Value", Type.GetType("System.String"))
                _XColDataSet.Columns.Add("Description", Type.GetType("System.String"))
                _XColColumnsAdded = True
            End If
            Dim dtr As DataRow = _XColDataSet.NewRow()
            dtr.Item("Value") = ""
            dtr.Item("Description") = " "
            _XColDataSet.Rows.Add(dtr)
            dtr = _XColDataSet.NewRow()
            dtr.Item("Value") = "X"
            dtr.Item("Description") = "X"
            _XColDataSet.Rows.Add(dtr)
            ' The X column shows Description while storing Value, so the blank choice stores an
            ' empty string and displays a single space.
            _XCol.DataSource = _XColDataSet
            _XCol.DisplayMember = "Description"
            _XCol.ValueMember = "Value"
            .Columns.Add(_XCol)
            .Columns.Item(CXColumn).Name = "X"
            .Columns.Item(CXColumn).HeaderText = "X"
            .Columns.Item("X").Width = 35
            .Columns("X").SortMode = DataGridViewColumnSortMode.NotSortable
        End With

        'Format Approval grid
        With grdApproval
            ' With AutoGenerateColumns off, only the columns defined below appear. Each bound
            ' column finds its data through DataPropertyName, using the g-prefixed field names.
            .AutoGenerateColumns = False
            .Editable = True
            .ReadOnly = False
            .AllowUserToOrderColumns = False
            .AllowAddNew = False
            .RowHeadersWidth = 25

            .Columns.Add("Line", "Ln")
            .Columns.Item("Line").Width = 25
            .Columns.Item("Line").ReadOnly = True
            .Columns.Item("Line").DataPropertyName = "gLine"

            ' The approval codes are blank, A, R and X; Key is what gets stored in gApprove.
            Dim dt As New DataTable
            ' A new table is built on each call and becomes the Approve column's list.
            dt.Columns.Add("Key", Type.GetType("System.String"))
            dt.Columns.Add("Description", Type.GetType("System.String"))
            dt.Rows.Add("", "")
            dt.Rows.Add("A", "A - Approved")
            dt.Rows.Add("R", "R - Require Approval")
            dt.Rows.Add("X", "X - Not Approved")
            With _ApprovCol
                .DataSource = dt
                .ValueMember = "Key"
                .DisplayMember = "Description"
                ' The drop-down opens wider than the 35-pixel column so the full code descriptions
                ' can be read.
                .DropDownWidth = 200
            End With
            .Columns.Add(_ApprovCol)
            .Columns.Item(CApprove).Name = "Approve"
            .Columns.Item(CApprove).HeaderText = ""
            .Columns.Item("Approve").Width = 35
            .Columns.Item("Approve").DataPropertyName = "gApprove"

            .Columns.Add("Name", "Name")
            .Columns.Item("Name").Width = 312
            .Columns.Item("Name").ReadOnly = True
            .Columns.Item("Name").DataPropertyName = "gName"

            .Columns.Add("AuditID", "Audit ID")
            .Columns.Item("AuditID").Width = 100
            .Columns.Item("AuditID").ReadOnly = True
            .Columns.Item("AuditID").DataPropertyName = "gAuditID"

            .Columns.Add("AuditDate", "Audit Date")
            .Columns.Item("AuditDate").Width = 100
            .Columns.Item("AuditDate").ReadOnly = True
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds each list that was requested (its _requested flag set) from the masterfile just
    ''' received, then releases the waiters.
    ''' </summary>
    Private Sub _XDSCB_DoneGettingMF(ByVal sender As Object) Handles _XDSCB.DoneGettingMF

        ' One dictionary is reused for every masterfile, and it is cleared before each SetupMF so
        ' entries from one table do not leak into the next.
        Dim objDictionary As New Dictionary(Of String, Object)

        ' Every block follows the same pattern. If the list was requested, SetupMF fills the
        ' dictionary for that table and key, ReturnMFAsObjectDictionary turns it into typed
        ' objects using a new instance of the record type, and the request flag is cleared so a
        ' later callback does not rebuild it.
        If _requestedContractType = True Then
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

        ' Set only after all requested lists are built, so waiters never see a partly filled set.
        __XDSBusy = False
        ' Waiting code can rely on this flag only because it is set last, after __XDSBusy is
        ' cleared.
        _masterfilesReceived = True
    End Sub

    ''' <summary>
    ''' Masterfiles load in three steps: the foreground lists are filled, the code waits for the
    ''' background worker, and then the worker's lists are bound. SetBackgroundCombosToDataSource
    ''' must run after the wait loop because the tables it binds are the ones the worker fills.
    ''' </summary>
    Private Sub GetMasterFiles()
        'Start the calls to retrieve the masterfiles, then block until we get them

        frmWait.WaitMessage = "Synchronizing masterfiles for first time run, please wait..."
        Try
            ' The wait form is shown only if it is not already visible. Any exception from showing
            ' it is ignored, and loading continues without it.
            If frmWait.Visible = False Then
                frmWait.Show(Me)
            End If
        Catch ex As Exception
        End Try

        ' The refresh commands fetch, fill and bind their lists.
        mnuRefreshJobCodes_Click(Nothing, Nothing)
        ' The refresh menu handlers are called directly with Nothing for sender and event args, so
        ' they must not depend on either argument.
        mnuRefreshJobCat_Click(Nothing, Nothing)
        mnuRefreshLocation_Click(Nothing, Nothing)
        mnuRefreshTestMasterCodes_Click(Nothing, Nothing)
        PopulateWorkCalendar()
        PopulateProjectedOpen()
        PopulateExperience()
        PopulateRequired()
        PopulateFiscalYear()

        ' Blocks until the background worker has filled its lists.
        While _backgroundworkerprocessing = True
            ' DoEvents keeps window messages flowing, so the wait form can repaint while the loop
            ' spins.
            Application.DoEvents()
        End While

        SetBackgroundCombosToDataSource()

        Try
            ' An error while closing the wait form is ignored, so the masterfiles stay bound
            ' regardless.
            frmWait.Close()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Binds the lists that the background worker filled, and the absence location list (a copy
    ''' of the location list), to their combos.
    ''' </summary>
    Private Sub SetBackgroundCombosToDataSource()
        ' Each combo gets its own table, even the numbered credential, degree, program, subject
        ' and skill combos. Combos bound to the same data source on one form share a current
        ' position, so separate tables let each keep its own selection.
        BindCombo(cboJobSharing, _JobSharingDataSet)
        BindCombo(cboContractType, _ContractTypeDataSet)
        BindCombo(cboSeniority, _SeniorityDataSet)
        BindCombo(cboCredentials1, _CredentialsDataSet)
        BindCombo(cboCredentials2, _Credentials2DataSet)
        BindCombo(cboCredentials3, _Credentials3DataSet)
        BindCombo(cboStatus, _StatusDataTable)
        BindCombo(cboRollover, _RolloverDataSet)
        BindCombo(cboPosBenefits, _PosBenefitsDataSet)
        BindCombo(cboCalculateFlag, _CalcFlagDataSet)
        BindCombo(cboEdDegree1, _DegreeDataSet)
        BindCombo(cboEdDegree2, _Degree2DataSet)
        BindCombo(cboEdDegree3, _Degree3DataSet)
        BindCombo(cboEdProgram1, _ProgramDataSet)
        BindCombo(cboEdProgram2, _Program2DataSet)
        BindCombo(cboEdProgram3, _Program3DataSet)
        BindCombo(cboSubject1, _SubjectDataSet)
        BindCombo(cboSubject2, _Subject2DataSet)
        BindCombo(cboSubject3, _Subject3DataSet)
        BindCombo(cboSubject4, _Subject4DataSet)
        BindCombo(cboSubject5, _Subject5DataSet)
        BindCombo(cboSubject6, _Subject6DataSet)
        BindCombo(cboSkills1, _SkillsDataSet)
        BindCombo(cboSkills2, _Skills2DataSet)
        BindCombo(cboSkills3, _Skills3DataSet)
        ' Copy gives the absence location combo its own table. Sorting its DefaultView by
        ' Description then does not reorder cboLocation or tie the two selections together.
        _AbtLocationDataSet = _LocationDataSet.Copy
        _AbtLocationDataSet.DefaultView.Sort = "Description ASC"
        BindCombo(cboAbsenceLoc, _AbtLocationDataSet)
    End Sub

    ''' <summary>
    ''' Every table bound here must have a Value column and a Description column. The data source is
    ''' set before the display and value members that name those columns.
    ''' </summary>
    Private Sub BindCombo(ByVal cbo As TELTANORComboBox, ByVal table As DataTable)
        cbo.DataSource = table
        cbo.DisplayMember = "Description"
        cbo.ValueMember = "Value"
    End Sub

    ''' <summary>
    ''' The fiscal year list holds 21 two-digit years centred on the current one. For "05", i runs
    ''' from -5 to 15 and gives "95" through "99", then "00" through "15". For "95", it runs from 85
    ''' to 105, and (205 Mod 100) turns 105 into "05".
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
        ' The TryParse result is not checked. If parsing fails, iCurrentYear is 0 and the list
        ' runs from "90" to "10".
        Integer.TryParse(_CurrentYear2Digits, iCurrentYear)

        'Puts 10 years in the past in the list and 10 years in the future (two digits, wrapping
        'around the century)
        For i As Integer = (iCurrentYear - 10) To (iCurrentYear + 10)
            ' Adding 100 before Mod 100 keeps the result non-negative for the negative values of i
            ' that a year near "00" produces.
            Dim sFY As String = ((i + 100) Mod 100).ToString.PadLeft(2, "0"c)
            dr = _FiscalYearDataSet.NewRow()
            dr.Item("Value") = sFY
            dr.Item("Description") = sFY
            _FiscalYearDataSet.Rows.Add(dr)
        Next

        BindCombo(cboFY, _FiscalYearDataSet)
        Try
            ' Any error from selecting the current year is ignored, and the combo keeps whatever
            ' selection binding gave it.
            cboFY.SelectedValue = _CurrentYear2Digits
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the district's positions for the year again (the supervising-position list).
    ''' </summary>
    Private Sub PopulateSupPosition()
        ' Progress shows both on this form and on the main form's status bar, and both are cleared
        ' once the call returns. The year is passed in its four-digit form with an empty final
        ' argument.
        DisplayMessage("DAP: Getting Position records ...")
        EntryPoint._mainForm.DisplayStatus("DAP: Getting Position records ...")
        GlobalServerCalls.GetPositionRecordsOriginal(EntryPoint._MySocketProxy, CurrentDistrict, CurrentYear4Digits, "")
        DisplayMessage("")
        EntryPoint._mainForm.DisplayStatus("")
    End Sub

    ''' <summary>
    ''' The order is fixed and no sort is applied. Bound in SetBackgroundCombosToDataSource.
    ''' </summary>
    Private Sub PopulateStatus()
        ' Clear drops the rows but keeps the columns, which is why a separate flag guards adding
        ' Value and Description. The blank choice has a description of seven spaces.
        _StatusDataTable.Clear()
        If _StatusColumnsAdded = False Then
            _StatusDataTable.Columns.Add("Value", System.Type.GetType("System.String"))
            _StatusDataTable.Columns.Add("Description", System.Type.GetType("System.String"))
            _StatusColumnsAdded = True
        End If

        _StatusDataTable.Rows.Add("", "       ")
        _StatusDataTable.Rows.Add("B", "B - Budget Only")
        _StatusDataTable.Rows.Add("O", "O - Open Position")
        _StatusDataTable.Rows.Add("R", "R - Reducing Position")
        _StatusDataTable.Rows.Add("S", "S - Special Position")
    End Sub

    ''' <summary>
    ''' A fixed blank/Y/N list, bound in SetBackgroundCombosToDataSource.
    ''' </summary>
    Private Sub PopulateRollover()
        ' The rollover list uses the same clear-then-refill pattern as PopulateStatus, with its
        ' own flag guarding the columns.
        _RolloverDataSet.Clear()
        If _RolloverColumnsAdded = False Then
            _RolloverDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
            _RolloverDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
            _RolloverColumnsAdded = True
        End If

        _RolloverDataSet.Rows.Add("", "       ")
        _RolloverDataSet.Rows.Add("Y", "Y - Yes")
        _RolloverDataSet.Rows.Add("N", "N - No")
    End Sub

#End Region

#Region "IDataForm"

    Public Event DataFormShown(ByVal sender As Object, ByVal e As System.EventArgs) Implements IDataForm.DataFormShown
    Public Event DataFormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Implements IDataForm.DataFormClosing
    Public Event DataFormClosed(ByVal sender As Object, ByVal e As System.EventArgs) Implements IDataForm.DataFormClosed
    Public Event DataObjectChanged(ByVal sender As Object, ByVal e As System.EventArgs) Implements IDataForm.DataObjectChanged

    ''' <summary>
    ''' The placement control (uctlPlacement) reads the form's mode through IDataForm; the other
    ''' members hand on to the form's own dirty flag, display, save, check, delete and clear.
    ''' </summary>
    Private Property IDataForm_Mode As DATA_FORM_MODE Implements IDataForm.Mode
        Get
            ' Mode is read and written through the form's own Mode, so the interface and the form
            ' never hold different modes.
            Return Mode
        End Get
        Set(value As DATA_FORM_MODE)
            Mode = value
        End Set
    End Property
    Private ReadOnly Property IDataForm_ID As String Implements IDataForm.ID
        Get
            ' The ID is the text in txtPosition, which LoadScreen writes as the six-digit
            ' zero-padded code, for example "000042".
            Return txtPosition.Text
        End Get
    End Property
    Private ReadOnly Property IDataForm_CurrDataObject As Object Implements IDataForm.CurrDataObject
        Get
            ' The current object is whatever _PositionRecord holds, either what the form fetched
            ' itself or what was passed to DisplayData.
            Return _PositionRecord
        End Get
    End Property
    ''' <summary>
    ''' HatchColor only stores the value it is given. Nothing in this class reads it.
    ''' </summary>
    Private Property IDataForm_HatchColor As System.Drawing.Color Implements IDataForm.HatchColor
    Private Property IDataForm_IsDirty As Boolean Implements IDataForm.IsDirty
        Get
            Return Dirty
        End Get
        Set(value As Boolean)
            Dirty = value
        End Set
    End Property

    Private Sub IDataForm_ShowForm(caller As Object) Implements IDataForm.ShowForm
        Show()
    End Sub
    Private Sub IDataForm_ShowForm(caller As Object, mode As DATA_FORM_MODE) Implements IDataForm.ShowForm
        ' The mode is set before Show, so anything that runs while the form is being shown sees
        ' the new mode.
        Me.Mode = mode
        Show()
    End Sub
    Private Sub IDataForm_CloseForm() Implements IDataForm.CloseForm
        Close()
    End Sub
    Private Sub IDataForm_CloseForm(caller As Object) Implements IDataForm.CloseForm
        Close()
    End Sub
    Private Sub IDataForm_DisplayData() Implements IDataForm.DisplayData
        LoadScreen()
    End Sub
    Private Sub IDataForm_DisplayData(data As Object) Implements IDataForm.DisplayData
        ' The passed object replaces _PositionRecord before LoadScreen runs. Passing Nothing makes
        ' LoadScreen return at its guard and leaves the controls unchanged.
        _PositionRecord = data
        LoadScreen()
    End Sub
    Private Sub IDataForm_DisplayData(data As Object, mode As DATA_FORM_MODE) Implements IDataForm.DisplayData
        ' The mode is applied first, and the work is then handed to the one-argument overload.
        Me.Mode = mode
        IDataForm_DisplayData(data)
    End Sub
    Private Sub IDataForm_SetFormMode() Implements IDataForm.SetFormMode
        ' With no argument, the form applies the mode it already has.
        SetFormMode(Mode)
    End Sub
    Private Sub IDataForm_SetFormMode(mode As DATA_FORM_MODE) Implements IDataForm.SetFormMode
        SetFormMode(mode)
    End Sub
    Private Sub IDataForm_DisplayStatus(msg As String) Implements IDataForm.DisplayStatus
        DisplayMessage(msg)
    End Sub
    Private Sub IDataForm_ClearForm() Implements IDataForm.ClearForm
        ClearScreen()
    End Sub
    Private Sub IDataForm_ClearDirtyFlag() Implements IDataForm.ClearDirtyFlag
        Dirty = False
    End Sub
    Private Sub IDataForm_SetDirtyFlag() Implements IDataForm.SetDirtyFlag
        Dirty = True
    End Sub
    Private Sub IDataForm_GetData() Implements IDataForm.GetData
        ' Both GetData overloads run the same full load from the position chosen in
        ' cboSelectPosition.
        LoadPositionData()
    End Sub
    Private Sub IDataForm_GetData(parms As Object) Implements IDataForm.GetData
        LoadPositionData()
    End Sub
    Private Function IDataForm_SaveData() As Boolean Implements IDataForm.SaveData
        ' Save gives no return value, so success is read from _booRecordUpdated after it finishes.
        ' The overload that takes data hands off to this one.
        Save()
        Return _booRecordUpdated
    End Function
    Private Function IDataForm_SaveData(data As Object) As Boolean Implements IDataForm.SaveData
        Return IDataForm_SaveData()
    End Function
    Private Function IDataForm_ValidateData() As Boolean Implements IDataForm.ValidateData
        ' Both overloads validate the form's current fields through ValidSaveData.
        Return ValidSaveData()
    End Function
    Private Function IDataForm_ValidateData(data As Object) As Boolean Implements IDataForm.ValidateData
        Return ValidSaveData()
    End Function
    Private Function IDataForm_DeleteData() As Boolean Implements IDataForm.DeleteData
        ' The result is whatever _booRecordDeleted holds once DeleteRecord returns. The overload
        ' that takes data hands off to this one.
        DeleteRecord()
        Return _booRecordDeleted
    End Function
    Private Function IDataForm_DeleteData(data As Object) As Boolean Implements IDataForm.DeleteData
        Return IDataForm_DeleteData()
    End Function

    Private Sub IDataForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The form's own events are raised again with Me as the sender and the same event args.
        RaiseEvent DataFormShown(Me, e)
    End Sub
    Private Sub IDataForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Listeners receive the same FormClosingEventArgs object, so setting Cancel there cancels
        ' this form's close.
        RaiseEvent DataFormClosing(Me, e)
    End Sub
    Private Sub IDataForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        RaiseEvent DataFormClosed(Me, e)
    End Sub
    Private Sub IDataForm_RecordChanged(sender As Object, e As EventArgs) Handles cboSelectPosition.SelectedIndexChanged
        ' Changing the selected position only raises DataObjectChanged. Loading the record is left
        ' to whoever handles that event.
        RaiseEvent DataObjectChanged(Me, e)
    End Sub

#End Region

End Class
