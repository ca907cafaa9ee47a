' Edits one master-file record of a fixed-width server file: fetches it, shows its fields and up
' to twenty plan codes in a two-column grid, and sends adds, updates and deletes back through
' GlobalServerCalls. Load builds the lookup tables and grid, then preloads the row that is current
' in the main form's master-file grid. Navigation buttons and the sibling combo move that grid and
' fetch again. Each fetch decodes the server record into _PackageCode, Setdata copies it into the
' controls, and SaveData copies the controls back, serializes and sends it. _FormLoading blocks
' re-entrant loads while code fills controls, and the change handlers set _Dirty so leaving or
' navigating asks before edits are dropped.
Imports QSSSystem
Imports QSSSystem.ConstantsAndStructures.QSSEnumerations
Imports QSSSystem.Databases
Imports QSSSystem.Databases.BENMGT
Imports QSSSystem.Databases.PERPAY
Imports QSSSystem.QSSNetBase

Partial Public Class frmBMPKMF
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Supplies SecurityID, which is the master-file ID in every server call here, and the
    ''' Description used to build the title.
    ''' </summary>
    Private _MasterFile As CMasterfile
    ''' <summary>
    ''' Created in SetUpStatusStrips during Load. Until then the Dirty setter skips its status-strip
    ''' update.
    ''' </summary>
    Private _SSManager As QSSNetBase.QSSStatusStripManager
    ''' <summary>
    ''' Decides which buttons are enabled, whether Setdata overwrites the code and audit text, and
    ''' whether SaveData adds or updates.
    ''' </summary>
    Private _Mode As DATA_FORM_MODE
    ''' <summary>
    ''' Set directly by the change handlers at the bottom of the class, and through the Dirty
    ''' property by Setdata and SaveData.
    ''' </summary>
    Private _Dirty As Boolean

    Private _MyTitle As String
    ''' <summary>
    ''' Shared by every open instance of this form, like _SearchSocket below; HandleTimeout clears
    ''' it.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As QSSSocketProxy

    ''' <summary>
    ''' True while code is filling controls, so cboSiblings_SelectedIndexChanged ignores the index
    ''' changes it causes instead of fetching again.
    ''' </summary>
    Private _FormLoading As Boolean = False
    Private _DDLoading As Boolean = False
    ''' <summary>
    ''' When True in add mode, Load leaves the form empty instead of copying the current main-grid
    ''' record into it.
    ''' </summary>
    Private _ModeAddNoPreload As Boolean = False
    Private _InitialRow As Integer

    ''' <summary>
    ''' The record being edited. GetComplicatedMasterFileRecord fills it from the server, Setdata
    ''' reads it, and SaveData overwrites its fields from the controls before serializing it.
    ''' </summary>
    Private _PackageCode As M_PACKAGE_CODE
    Private _LastVerifyError As String = ""

    ''' <summary>
    ''' Rebuilt by LoadSiblings on every call; its Key column is the value member of cboSiblings.
    ''' </summary>
    Private _Siblings As DataTable
    ''' <summary>
    ''' Lookup list behind both plan columns of the grid, keyed on Value. Setdata can add "Not on
    ''' file" rows, and they stay until LoadMasterFiles clears the table again.
    ''' </summary>
    Private _PlanType As New DataTable("_PlanType")
    Private _CoverageLevel As New DataTable("_CoverageLevel")
    Private _FTE As New DataTable("_FTE")
    Private _FTELockRule As New DataTable("_FTELockRule")
    Private _Amounts As New DataTable("_Amounts")
    Private _Salary As New DataTable("_Salary")
    Private _SalaryLock As New DataTable("_SalaryLock")
    Private _Section125 As New DataTable("_Section125")
    Private _Cobra As New DataTable("_Cobra")
    ''' <summary>
    ''' Backing table for qgrdPlanCode: one row per pair of plan slots, with columns named to match
    ''' the grid columns' DataPropertyName.
    ''' </summary>
    Private _PlanTypeGrid As New DataTable("_PlanTypeGrid")
    Private _CurrentFormat As String = ""
    ''' <summary>
    ''' True only while tsbDelete_Click runs SaveData. It makes SaveData skip VerifyData and send
    ''' the delete option.
    ''' </summary>
    Private _boofromDelete As Boolean = False

    ''' <summary>
    ''' Indexes are used with qgrdPlanCode.Item(column, row); the names are used for column lookup
    ''' and data binding. Both must stay in step with BuildGrid, where column 0 is added first.
    ''' </summary>
    Private Const _GRD_PLAN_TYPE1 As Integer = 0
    Private Const _GRD_PLAN_TYPE2 As Integer = 1
    Private Const _GRD_PLAN_TYPE1_NAME As String = "PlanType1"
    Private Const _GRD_PLAN_TYPE2_NAME As String = "PlanType2"

    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal Value As Boolean)
            ' Errors from the status strip are swallowed so that setting Dirty never throws into
            ' callers such as Setdata's Finally block.
            Try
                If _Mode = 0 Then Value = False   'ignore dirty if just doing inquiry
                _Dirty = Value
                ' The "*" in DirtyPanel only appears when Dirty is set through this property. The
                ' change handlers write _Dirty directly and leave the panel unchanged.
                If Me._SSManager IsNot Nothing Then
                    If _SSManager.UpperStatusStrip.Items("DirtyPanel") IsNot Nothing Then
                        If _Dirty Then _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*" Else _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                    End If
                End If
            Catch ex As Exception

            End Try
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _MyTitle
        End Get
        Set(ByVal Value As String)
            _MyTitle = Value
        End Set
    End Property
    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return _ModeAddNoPreload
        End Get
        Set(ByVal value As Boolean)
            _ModeAddNoPreload = value
        End Set
    End Property
    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(value As Integer)
            _InitialRow = value
        End Set
    End Property

    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get

        Set(ByVal value As CMasterfile)
            _MasterFile = value
            ' Example: Description "Packages  " and SecurityID "BMPK" give the title "Packages
            ' (BMPK)". SetUpStatusStrips reads _MyTitle for the caption during Load, so this must
            ' be assigned before the form loads for the caption to include it.
            If Not value.SecurityID Is Nothing Then _MyTitle = RTrim(value.Description) & " (" & RTrim(value.SecurityID) & ")"
        End Set
    End Property
    Friend Property Mode() As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal Value As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
            _Mode = Value
        End Set
    End Property

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' A Dirty form in add or update mode asks before closing, and answering No cancels the close.
    ''' Grid and form settings are saved either way, even when the close is cancelled.
    ''' </summary>
    Private Sub frmBMPKMF_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'check to see that nothing has been changed.  If it has give warning.
        If Me.Dirty Then
            If _Mode = DATA_FORM_MODE.ADD_RECORD_MODE OrElse _Mode = DATA_FORM_MODE.UPDATE_RECORD_MODE Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        e.Cancel = True
                    End If
                End If
            End If
        End If

        Call SaveSettings()

    End Sub

    ''' <summary>
    ''' The order matters. Form settings load before anything is drawn. The status strip must exist
    ''' before any Dirty update. BuildDatatables creates the _PlanTypeGrid columns and
    ''' LoadMasterFiles fills _PlanType, and BuildGrid binds to both, so it comes last.
    ''' </summary>
    Private Sub frmBMPKMF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call LoadSettings()
        Call SetUpStatusStrips()
        Call SetupIcons()
        Call BuildDatatables()
        Call LoadHardCodedDropdowns()
        Call LoadMasterFiles()
        Call BuildGrid()

        ' The M and D labels take their captions from the security settings when those are set.
        ' VerifyData later uses the first character of these labels in its messages.
        If Trim(UserSecurityManager.USERSEC_BMFLDM.MLabel) <> "" Then QssLabel14.Text = UserSecurityManager.USERSEC_BMFLDM.MLabel & ":"
        If Trim(UserSecurityManager.USERSEC_BMFLDD.DLabel) <> "" Then QssLabel15.Text = UserSecurityManager.USERSEC_BMFLDD.DLabel & ":"

        ' Preloading happens in update and inquiry mode, and also in add mode unless
        ' ModeAddNoPreload is set. In add mode Setdata keeps the code box and audit text, so the
        ' loaded record only serves as a template for the new one.
        If _Mode <> DATA_FORM_MODE.ADD_RECORD_MODE OrElse Not ModeAddNoPreload Then 'don't preload form with data if in add record mode
            ' Column 0 of the main grid's current row holds the record code.
            ' GetComplicatedMasterFileRecord reads the same cell to build the key it fetches.
            Dim strOrgCode As String = CType(EntryPoint._MainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._MainForm.qgrdMasterFileData.GetCurrentRow), String)
            Call SetDropDowns(strOrgCode)
        Else
            ' Without a preload Setdata builds no plan rows; SaveData reads 10.
            For lintRow As Integer = 1 To 10 : _PlanTypeGrid.Rows.Add(_PlanTypeGrid.NewRow) : Next
        End If

        ' Runs last so the button states reflect both the mode and the main grid position after
        ' any preload.
        Call EnableDisableFields()

    End Sub
    ''' <summary>
    ''' Builds two unbound-then-bound combo columns over _PlanType and binds the grid to
    ''' _PlanTypeGrid. The returned string is always empty.
    ''' </summary>
    Private Function BuildGrid() As String
        'setup grid
        With qgrdPlanCode
            .Columns.Clear()
            .AutoGenerateColumns = False      'have to be false or headers won't work
            .GlobalMoneyTextBox.DisplayZeroWhenEmpty = False
            .GlobalMoneyTextBox.DisplayDollarSign = True
            .GlobalMoneyTextBox.DisplayCommas = True
            .GlobalMoneyTextBox.MoneyPrecision = 4
            .GlobalMoneyTextBox.GridReturnUnformatted = False
            .GlobalMoneyTextBox.UnformattedLength = 15
            .GlobalMoneyTextBox.AllowNegativeNumbers = False

            ' Each column gets its own DataView over _PlanType, sorted by CodeDescription, with
            ' Value stored in the cell and "code - description" shown.
            Dim col As New DataGridViewComboBoxColumn
            col.DataSource = New DataView(_PlanType, "", "CodeDescription asc", DataViewRowState.CurrentRows)
            col.DisplayMember = "CodeDescription"
            col.ValueMember = "Value"
            .Columns.Add(col)
            With .Columns(_GRD_PLAN_TYPE1)
                .Name = _GRD_PLAN_TYPE1_NAME
                .HeaderText = "Plan"
                .ReadOnly = False
                .Visible = True
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .Width = 250
                .DefaultCellStyle.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                .DividerWidth = 10
            End With

            Dim col1 As New DataGridViewComboBoxColumn
            col1.DataSource = New DataView(_PlanType, "", "CodeDescription asc", DataViewRowState.CurrentRows)
            col1.DisplayMember = "CodeDescription"
            col1.ValueMember = "Value"
            .Columns.Add(col1)
            With .Columns(_GRD_PLAN_TYPE2)
                .Name = _GRD_PLAN_TYPE2_NAME
                .HeaderText = "Plan"
                .ReadOnly = False
                .Visible = True
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .Width = 250
                .DefaultCellStyle.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            End With

            ' AutoGenerateColumns was turned off above, so setting the data source adds no extra
            ' columns. Cells only bind once DataPropertyName is set on the next lines.
            .DataSource = _PlanTypeGrid

            ' Binds each combo column to the _PlanTypeGrid column of the same name, so cell edits
            ' land in _PlanTypeGrid and Setdata's rows show up in the grid.
            .Columns(_GRD_PLAN_TYPE1_NAME).DataPropertyName = _GRD_PLAN_TYPE1_NAME
            .Columns(_GRD_PLAN_TYPE2_NAME).DataPropertyName = _GRD_PLAN_TYPE2_NAME

            ' Restores the saved layout under the key "qgrdPlanCode", the same key SaveSettings
            ' writes on close. It runs after the columns exist so the layout has something to
            ' apply to.
            QSSNetBase.SaveCustomSettings.LoadGridSettings(qgrdPlanCode, True, True, False, "qgrdPlanCode")
        End With
        Return ""

    End Function

    ''' <summary>
    ''' Rebuilds the plan and coverage-level lookup tables from two server calls. Each table gets a
    ''' leading blank row, and _PlanType also gets the "$USR" row. The returned string is always
    ''' empty.
    ''' </summary>
    Private Function LoadMasterFiles() As String
        Dim lstrSibs() As String
        Dim lintCount As Integer
        Dim ldrrwTemp As DataRow
        Dim ldtcValue As DataColumn
        Dim ldtcDescription As DataColumn
        Dim ldtcDescriptionCode As DataColumn
        Dim ldtcCodeDescription As DataColumn
        Dim ldtcPrimaryKey(1) As DataColumn

        ' Columns and the primary key are only created on the first call. Later calls clear the
        ' rows and refill them.
        If _PlanType.Columns.Count = 0 Then
            'this is the first time we have been here.
            ldtcValue = New DataColumn("Value")
            ldtcDescription = New DataColumn("Description")
            ldtcDescriptionCode = New DataColumn("DescriptionCode")
            ldtcCodeDescription = New DataColumn("CodeDescription")
            _PlanType.Columns.Add(ldtcValue)
            _PlanType.Columns.Add(ldtcDescription)
            _PlanType.Columns.Add(ldtcDescriptionCode)
            _PlanType.Columns.Add(ldtcCodeDescription)
            ldtcPrimaryKey(0) = ldtcValue
            _PlanType.PrimaryKey = ldtcPrimaryKey
        End If
        ' Clearing also drops any "Not on file" rows Setdata added for a previous record.
        _PlanType.Rows.Clear()

        'build blank line
        ldrrwTemp = _PlanType.NewRow
        ' The blank row lets a grid cell or combo hold "" as a real value, which is how an empty
        ' plan slot is shown and saved.
        ldrrwTemp.Item("Value") = ""
        ldrrwTemp.Item("Description") = ""
        ldrrwTemp.Item("CodeDescription") = ""
        ldrrwTemp.Item("DescriptionCode") = ""
        _PlanType.Rows.Add(ldrrwTemp)

        'build user defined plans line
        ldrrwTemp = _PlanType.NewRow
        ldrrwTemp.Item("Value") = "$USR"
        ldrrwTemp.Item("Description") = "**User Defined Plans**"
        ldrrwTemp.Item("CodeDescription") = "**User Defined Plans**"
        ldrrwTemp.Item("DescriptionCode") = "**User Defined Plans**"
        _PlanType.Rows.Add(ldrrwTemp)

        ' Each returned string is one fixed-width record; only those starting with "D" become
        ' rows.
        lstrSibs = GlobalServerCalls.CallForMasterFileData("BMPC", QSSClass.UserDiNo, QSSClass.UserYear, "", "", "", "", True)
        For lintCount = 0 To UBound(lstrSibs)
            Select Case Mid(lstrSibs(lintCount), 1, 1)
                Case "D"
                    ldrrwTemp = _PlanType.NewRow
                    ' Characters 4 to 7 are the code and 8 to 37 the trimmed description. Example:
                    ' a record carrying code "P001" and description "Sample plan" gives Value
                    ' "P001", CodeDescription "P001 - Sample plan" and DescriptionCode "Sample
                    ' plan (P001)". Value is the primary key, so a code returned twice makes
                    ' Rows.Add throw.
                    ldrrwTemp.Item("Value") = Mid(lstrSibs(lintCount), 4, 4)
                    ldrrwTemp.Item("Description") = Trim(Mid(lstrSibs(lintCount), 8, 30))
                    ldrrwTemp.Item("CodeDescription") = Mid(lstrSibs(lintCount), 4, 4) & " - " & Trim(Mid(lstrSibs(lintCount), 8, 30))
                    ldrrwTemp.Item("DescriptionCode") = Trim(Mid(lstrSibs(lintCount), 8, 30)) & " (" & Mid(lstrSibs(lintCount), 4, 4) & ")"
                    _PlanType.Rows.Add(ldrrwTemp)
            End Select
        Next

        Dim ldtcValue1 As DataColumn
        Dim ldtcDescription1 As DataColumn
        Dim ldtcDescriptionCode1 As DataColumn
        Dim ldtcCodeDescription1 As DataColumn
        Dim ldtcPrimaryKey1(1) As DataColumn

        ' Same build as _PlanType above, with the same record layout, but without the "$USR" row.
        If _CoverageLevel.Columns.Count = 0 Then
            'this is the first time we have been here.
            ldtcValue1 = New DataColumn("Value")
            ldtcDescription1 = New DataColumn("Description")
            ldtcDescriptionCode1 = New DataColumn("DescriptionCode")
            ldtcCodeDescription1 = New DataColumn("CodeDescription")
            _CoverageLevel.Columns.Add(ldtcValue1)
            _CoverageLevel.Columns.Add(ldtcDescription1)
            _CoverageLevel.Columns.Add(ldtcDescriptionCode1)
            _CoverageLevel.Columns.Add(ldtcCodeDescription1)
            ldtcPrimaryKey1(0) = ldtcValue1
            _CoverageLevel.PrimaryKey = ldtcPrimaryKey1
        End If
        _CoverageLevel.Rows.Clear()

        'build blank line
        ldrrwTemp = _CoverageLevel.NewRow
        ldrrwTemp.Item("Value") = ""
        ldrrwTemp.Item("Description") = ""
        ldrrwTemp.Item("CodeDescription") = ""
        ldrrwTemp.Item("DescriptionCode") = ""
        _CoverageLevel.Rows.Add(ldrrwTemp)

        lstrSibs = GlobalServerCalls.CallForMasterFileData("BMLC", QSSClass.UserDiNo, QSSClass.UserYear, "", "", "", "", True)
        For lintCount = 0 To UBound(lstrSibs)
            Select Case Mid(lstrSibs(lintCount), 1, 1)
                Case "D"
                    ldrrwTemp = _CoverageLevel.NewRow
                    ldrrwTemp.Item("Value") = Mid(lstrSibs(lintCount), 4, 4)
                    ldrrwTemp.Item("Description") = Trim(Mid(lstrSibs(lintCount), 8, 30))
                    ldrrwTemp.Item("CodeDescription") = Mid(lstrSibs(lintCount), 4, 4) & " - " & Trim(Mid(lstrSibs(lintCount), 8, 30))
                    ldrrwTemp.Item("DescriptionCode") = Trim(Mid(lstrSibs(lintCount), 8, 30)) & " (" & Mid(lstrSibs(lintCount), 4, 4) & ")"
                    _CoverageLevel.Rows.Add(ldrrwTemp)
            End Select
        Next

        ' Binding happens after the rows are filled, and the value member is the 4-character code
        ' that SaveData stores in BpkDftLevel.
        With Me.qcboCoverageLevel
            .DataSource = _CoverageLevel
            .DisplayMember = "CodeDescription"
            .ValueMember = "Value"
        End With
        Return ""

    End Function
    ''' <summary>
    ''' Creates the grid's backing table and the fixed Value/Description lists behind the other
    ''' combos. Each list starts with a "" row, which SaveData relies on when reading SelectedValue.
    ''' Calling this twice would add duplicate columns to _PlanTypeGrid and throw.
    ''' </summary>
    Private Function BuildDatatables() As String
        Dim ldrrwTemp As DataRow

        With _PlanTypeGrid
            .Columns.Add(_GRD_PLAN_TYPE1_NAME)
            .Columns.Add(_GRD_PLAN_TYPE2_NAME)
        End With

        'set up cobra table
        With _Cobra
            ' _Cobra defines the Value/Description schema that the other fixed lists copy or clone
            ' below.
            .Columns.Add("Value", Type.GetType("System.String"))
            .Columns.Add("Description", Type.GetType("System.String"))
            ldrrwTemp = .NewRow
            ldrrwTemp.Item("Value") = ""
            ldrrwTemp.Item("Description") = ""
            .Rows.Add(ldrrwTemp)
            ldrrwTemp = .NewRow
            ldrrwTemp.Item("Value") = "Y"
            ldrrwTemp.Item("Description") = "Yes"
            .Rows.Add(ldrrwTemp)
            ldrrwTemp = .NewRow
            ldrrwTemp.Item("Value") = "N"
            ldrrwTemp.Item("Description") = "No"
            .Rows.Add(ldrrwTemp)
        End With

        With Me.qcboCobraFlag
            .DataSource = _Cobra
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        ' Copy takes both schema and rows, so qcboSect125 gets the same "", Y, N choices in a
        ' separate table. If both combos were bound to one table in the same binding context, they
        ' would share a currency manager and change selection together.
        _Section125 = _Cobra.Copy
        With Me.qcboSect125
            .DataSource = _Section125
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        ' Clone takes only the schema, so each of these tables starts empty and gets its own rows
        ' below.
        _FTE = _Cobra.Clone
        _FTELockRule = _Cobra.Clone
        _Amounts = _Cobra.Clone
        _Salary = _Cobra.Clone
        _SalaryLock = _Cobra.Clone

        With _FTE
            ldrrwTemp = .NewRow         'add an empty line
            ldrrwTemp.Item("Value") = ""
            ldrrwTemp.Item("Description") = ""
            .Rows.Add(ldrrwTemp)
            ldrrwTemp = .NewRow
            ldrrwTemp.Item("Value") = "PP"
            ldrrwTemp.Item("Description") = "Prime Position"
            .Rows.Add(ldrrwTemp)
            ldrrwTemp = .NewRow
            ldrrwTemp.Item("Value") = "AP"
            ldrrwTemp.Item("Description") = "All Positions"
            .Rows.Add(ldrrwTemp)
            ldrrwTemp = .NewRow
            ldrrwTemp.Item("Value") = "HP"
            ldrrwTemp.Item("Description") = "Hours of Prime"
            .Rows.Add(ldrrwTemp)
            ldrrwTemp = .NewRow
            ldrrwTemp.Item("Value") = "HA"
            ldrrwTemp.Item("Description") = "Hours of All"
            .Rows.Add(ldrrwTemp)
            ldrrwTemp = .NewRow
            ldrrwTemp.Item("Value") = "BN"
            ldrrwTemp.Item("Description") = "Benefit"
            .Rows.Add(ldrrwTemp)
        End With
        With Me.qcboFTE
            .DataSource = _FTE
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With


        With _FTELockRule
            ldrrwTemp = .NewRow         'add an empty line
            ldrrwTemp.Item("Value") = ""
            ldrrwTemp.Item("Description") = ""
            .Rows.Add(ldrrwTemp)
            ldrrwTemp = .NewRow
            ldrrwTemp.Item("Value") = "F"
            ldrrwTemp.Item("Description") = "Frozen"
            .Rows.Add(ldrrwTemp)
            ldrrwTemp = .NewRow
            ldrrwTemp.Item("Value") = "L"
            ldrrwTemp.Item("Description") = "Locked"
            .Rows.Add(ldrrwTemp)
        End With

        With Me.qcboFTELock
            .DataSource = _FTELockRule
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        With _Amounts
            ldrrwTemp = .NewRow         'add an empty line
            ldrrwTemp.Item("Value") = ""
            ldrrwTemp.Item("Description") = ""
            .Rows.Add(ldrrwTemp)
            ldrrwTemp = .NewRow
            ldrrwTemp.Item("Value") = "F"
            ldrrwTemp.Item("Description") = "Frozen"
            .Rows.Add(ldrrwTemp)
            ldrrwTemp = .NewRow
            ldrrwTemp.Item("Value") = "L"
            ldrrwTemp.Item("Description") = "Locked"
            .Rows.Add(ldrrwTemp)
            ldrrwTemp = .NewRow
            ldrrwTemp.Item("Value") = "D"
            ldrrwTemp.Item("Description") = "Dynamic"
            .Rows.Add(ldrrwTemp)
            ldrrwTemp = .NewRow
            ldrrwTemp.Item("Value") = "O"
            ldrrwTemp.Item("Description") = "Override"
            .Rows.Add(ldrrwTemp)
        End With
        With Me.qcboAmounts
            .DataSource = _Amounts
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        With _Salary
            ldrrwTemp = .NewRow         'add an empty line
            ldrrwTemp.Item("Value") = ""
            ldrrwTemp.Item("Description") = ""
            .Rows.Add(ldrrwTemp)
            ldrrwTemp = .NewRow
            ldrrwTemp.Item("Value") = "PP"
            ldrrwTemp.Item("Description") = "Prime Position"
            .Rows.Add(ldrrwTemp)
            ldrrwTemp = .NewRow
            ldrrwTemp.Item("Value") = "AP"
            ldrrwTemp.Item("Description") = "All Positions"
            .Rows.Add(ldrrwTemp)
            ldrrwTemp = .NewRow
            ldrrwTemp.Item("Value") = "BN"
            ldrrwTemp.Item("Description") = "Benefit"
            .Rows.Add(ldrrwTemp)
        End With

        With Me.qcboSalary
            .DataSource = _Salary
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        With _SalaryLock
            ldrrwTemp = .NewRow         'add an empty line
            ldrrwTemp.Item("Value") = ""
            ldrrwTemp.Item("Description") = ""
            .Rows.Add(ldrrwTemp)
            ldrrwTemp = .NewRow
            ldrrwTemp.Item("Value") = "D"
            ldrrwTemp.Item("Description") = "Dynamic"
            .Rows.Add(ldrrwTemp)
            ldrrwTemp = .NewRow
            ldrrwTemp.Item("Value") = "F"
            ldrrwTemp.Item("Description") = "Frozen"
            .Rows.Add(ldrrwTemp)
            ldrrwTemp = .NewRow
            ldrrwTemp.Item("Value") = "L"
            ldrrwTemp.Item("Description") = "Locked"
            .Rows.Add(ldrrwTemp)
        End With
        With Me.qcboSalaryLock
            .DataSource = _SalaryLock
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        Return ""

    End Function

    Private Function LoadHardCodedDropdowns() As String

        Return ""

    End Function
    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSave.Click, mnuSave.Click

        ' The wait cursor is the busy flag shared by every toolbar handler. A click that arrives
        ' while another handler is running is ignored, and the Finally block resets the cursor
        ' even after Exit Sub or an error.
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Inquiry mode never saves. Clearing the status text first means any message left
            ' afterwards comes from this save.
            If Me.Mode <> DATA_FORM_MODE.INQUIRE_RECORD_MODE Then
                DisplayMessage("")
                SaveData()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub tsbExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbExit.Click, mnuExit.Click

        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Closing runs frmBMPKMF_FormClosing, which does the abandon-changes prompt and may
            ' cancel the close.
            Me.Close()
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub tsbClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClear.Click, mnuClear.Click

        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' ClearScreen does not touch the plan grid and does not reset Dirty.
            Call ClearScreen()

        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    Private Sub tsbDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuDelete.Click

        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            If MessageBox.Show("Are you sure you want to delete this record?", QSSGlobal.ApplicationFriendlyName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.[Cancel] Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' The flag changes how SaveData behaves: no validation and the delete option. SaveData
            ' catches its own errors, so the reset on the next line is reached.
            _boofromDelete = True
            SaveData()
            _boofromDelete = False
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub tsbFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbFirst.Click, mnuFirst.Click
        Dim lstrCode As String

        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If _Mode = DATA_FORM_MODE.ADD_RECORD_MODE OrElse _Mode = DATA_FORM_MODE.UPDATE_RECORD_MODE Then
                If Me.Dirty Then
                    ' Answering No leaves through the Finally block, so the cursor and
                    ' _FormLoading are still reset.
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            ' Stops the sibling-combo change that SetDropDowns triggers from starting a second
            ' fetch.
            _FormLoading = True
            ' The main form moves its grid and returns the code from column 0 of the new row; an
            ' empty code loads nothing.
            lstrCode = EntryPoint._MainForm.GoToFirstRow(0)   'setup to retrieve file

            If lstrCode.Trim <> "" Then
                Call SetDropDowns(lstrCode)
            End If

        Catch ex As Exception
        Finally
            ' Setdata already clears _FormLoading when a record loads. This reset covers the paths
            ' where no record was loaded.
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as tsbFirst_Click, moving the main grid back one row.
    ''' </summary>
    Private Sub tsbPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPrevious.Click, mnuPrevious.Click
        Dim lstrCode As String

        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If _Mode = DATA_FORM_MODE.ADD_RECORD_MODE OrElse _Mode = DATA_FORM_MODE.UPDATE_RECORD_MODE Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            _FormLoading = True
            lstrCode = EntryPoint._MainForm.GoToPreviousRow(0)  'setup to retrieve file

            If lstrCode.Trim <> "" Then
                Call SetDropDowns(lstrCode)
            End If

        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as tsbFirst_Click, moving the main grid forward one row.
    ''' </summary>
    Private Sub tsbNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbNext.Click, mnuNext.Click
        Dim lstrCode As String

        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If _Mode = DATA_FORM_MODE.ADD_RECORD_MODE OrElse _Mode = DATA_FORM_MODE.UPDATE_RECORD_MODE Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            _FormLoading = True
            lstrCode = EntryPoint._MainForm.GoToNextRow(0)    'setup to retrieve file

            If lstrCode.Trim <> "" Then
                Call SetDropDowns(lstrCode)
            End If

        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as tsbFirst_Click, moving the main grid to its last row.
    ''' </summary>
    Private Sub tsbLast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbLast.Click, mnuLast.Click
        Dim lstrCode As String

        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If _Mode = DATA_FORM_MODE.ADD_RECORD_MODE OrElse _Mode = DATA_FORM_MODE.UPDATE_RECORD_MODE Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If

            _FormLoading = True
            lstrCode = EntryPoint._MainForm.GoToLastRow(0)    'setup to retrieve file

            If lstrCode.Trim <> "" Then
                Call SetDropDowns(lstrCode)
            End If

        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try

    End Sub

    Private Sub tsbPrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrintScreen.Click, mnuPrintScreen.Click

        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            QSSNetBase.QSSFormPrinter.PrintForm(Me, True, True)
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSiblings.SelectedIndexChanged

        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            ' Selection changes caused by LoadSiblings, the navigation buttons or Setdata arrive
            ' while _FormLoading is True and are ignored.
            If _FormLoading Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' In add mode picking a sibling does nothing, so the record being entered is never
            ' replaced.
            If Me.Mode = DATA_FORM_MODE.ADD_RECORD_MODE Then Exit Sub
            If _Mode = DATA_FORM_MODE.ADD_RECORD_MODE OrElse _Mode = DATA_FORM_MODE.UPDATE_RECORD_MODE Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            ' Moving the main grid first matters because GetComplicatedMasterFileRecord builds its
            ' key from the main grid's current row, not from the combo.
            EntryPoint._MainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString)
            Call SetDropDowns(cboSiblings.SelectedValue.ToString)

        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Selects holdValue in the sibling combo and then fetches the record. The fetch key comes from
    ''' the main grid's current row, so callers must have moved that grid to the same code already.
    ''' The returned string is always empty.
    ''' </summary>
    Private Function SetDropDowns(ByVal holdValue As String) As String

        cboSiblings.SelectedValue = holdValue
        Call GetComplicatedMasterFileRecord()

        Return ""

    End Function
    ''' <summary>
    ''' Stores the plan grid layout under the key BuildGrid reads, plus the form's own settings. Any
    ''' error is swallowed so closing is never blocked.
    ''' </summary>
    Private Sub SaveSettings()

        Try
            QSSNetBase.SaveCustomSettings.SaveGridSettings(qgrdPlanCode, True, True, True, "qgrdPlanCode")    'store grid settings
            QSSNetBase.SaveCustomSettings.SaveFormSettings(Me)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Restores the saved form settings, passing fixed values of 790 and 624. Errors are ignored so
    ''' the form still opens.
    ''' </summary>
    Private Sub LoadSettings()

        Try
            QSSNetBase.SaveCustomSettings.LoadFormSettings(Me, 790, 624)
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Returns a boxed Boolean: True only after the server accepts the record. Validation and
    ''' server failures return False with a status message, and any exception shows its text and
    ''' returns False.
    ''' </summary>
    Private Function SaveData() As Object Implements _IComplicatedMasterFile.Save
        Dim lstrRecToSave As String
        Dim lenOption As GlobalServerCalls.MFOption

        Try
            If _Mode = DATA_FORM_MODE.INQUIRE_RECORD_MODE Then
                Return False
            End If

            ' A delete skips validation, so a record can be deleted even when its displayed fields
            ' would fail VerifyData.
            If Not _boofromDelete Then
                If Not VerifyData() Then Return False
            End If

            If _Mode = DATA_FORM_MODE.ADD_RECORD_MODE Then
                ' The existence key is the district followed by the code, the same form as MFKey
                ' below.
                Dim lstrCode As String = QSSClass.UserDiNo & Me.txtCode.Text

                'if adding a record, then check to see that it doesn't already exist
                If Me.DoesRecordExist(lstrCode) Then
                    DisplayMessage("This record already exists")
                    Me.Cursor = Cursors.Default
                    Return False
                End If
            End If

            'setup the pcode string
            With _PackageCode   'most fields are modified throughout the rest of the form, these ones need to be set now.
                ' SelectedValue.ToString throws when a combo has no selection, and the catch at
                ' the end then shows the error and returns False. Every combo here has a "" row, so
                ' a cleared combo still yields "".
                .BpkDftCobra = Me.qcboCobraFlag.SelectedValue.ToString
                .BpkDftEmpxRule = Me.qcboAmounts.SelectedValue.ToString
                .BpkDftFteCalc = Me.qcboFTE.SelectedValue.ToString
                .BpkDftFteLock = Me.qcboFTELock.SelectedValue.ToString
                .BpkDftLevel = Me.qcboCoverageLevel.SelectedValue.ToString
                ' Fields not set here keep the values from the last fetch. That includes the audit
                ' fields that Setdata displays.
                .BpkDftPrimary = IIf(Me.qchkPrimaryCoverage.Checked, "Y", "N").ToString
                .BpkDftSalCalc = Me.qcboSalary.SelectedValue.ToString
                .BpkDftSalLock = Me.qcboSalaryLock.SelectedValue.ToString
                .BpkDftSection125 = Me.qcboSect125.SelectedValue.ToString
                ' The M, D and code values are upper-cased before saving; the name and
                ' abbreviation are saved as typed.
                .BpkDftUserFieldD = Me.txtD.Text.ToUpper
                .BpkDftUserFieldM = Me.txtM.Text.ToUpper
                .BpkDist = QSSClass.UserDiNo
                .BpkName = Me.txtName.Text
                .BpkNameAbbr = Me.txtAbbrev.Text
                .BpkPackage = Me.txtCode.Text.ToUpper

                'put in 20 plan codes
                ReDim .BpkPlan(20)
                ' The plan slots are filled in order from index 0, so the saved record has no gaps
                ' in its plan list.
                Dim lintCount As Integer = 0        'plan pointer
                Dim lintPtr As Integer = 0          'grid pointer
                ' Plans are packed row by row, left column first, and blanks are dropped. Example:
                ' row 0 holds "A" and "", row 1 holds "B" and "C", giving BpkPlan(0 to 2) = A, B,
                ' C. The loop reads at most rows 0 to 9, stopping at the grid's row count, and a
                ' Nothing cell counts as blank.
                Do While lintPtr <= 9 AndAlso lintPtr < qgrdPlanCode.RowCount     'loop thru grid and get plans
                    If Convert.ToString(qgrdPlanCode.Item(_GRD_PLAN_TYPE1, lintPtr).Value) <> "" Then .BpkPlan(lintCount) = Convert.ToString(qgrdPlanCode.Item(_GRD_PLAN_TYPE1, lintPtr).Value) : lintCount += 1
                    If Convert.ToString(qgrdPlanCode.Item(_GRD_PLAN_TYPE2, lintPtr).Value) <> "" Then .BpkPlan(lintCount) = Convert.ToString(qgrdPlanCode.Item(_GRD_PLAN_TYPE2, lintPtr).Value) : lintCount += 1
                    lintPtr += 1
                Loop

                'clean out remaining plans
                For lintPtr = lintCount To 19
                    ' When all 20 slots filled, lintCount is 20 and this loop does not run.
                    .BpkPlan(lintPtr) = ""  'blank the rest of them out
                Next
            End With

            'setup the file object and string
            lstrRecToSave = ""
            ' Serializes the whole record in the server's data format; the server call below sends
            ' this string as the record.
            lstrRecToSave += _PackageCode.AsString(EntryPoint._MySocketProxy.ServerDataType)    'save the record


            ' Add or update follows the form mode, and a delete overrides either one.
            If _Mode = DATA_FORM_MODE.ADD_RECORD_MODE Then
                lenOption = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                lenOption = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If

            If _boofromDelete Then
                lenOption = GlobalServerCalls.MFOption.MF_OPTION_DELETE
            End If

            Dim lfilMFIdx As New ComplexMasterFileData
            lfilMFIdx.mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " "c)
            ' Example: district "5" becomes "05" and a 2-character year stays as it is. The
            ' master-file ID is padded on the right to 4 with spaces.
            lfilMFIdx.mstrDistrict = QSSClass.UserDiNo.PadLeft(2, "0"c)
            lfilMFIdx.mstrFY = QSSClass.UserYear.PadLeft(2, "0"c)
            lfilMFIdx.code = Me.txtCode.Text
            ' The key is the district followed by the code, the same form that DoesRecordExist and
            ' GetComplicatedMasterFileRecord use.
            lfilMFIdx.MFKey = QSSClass.UserDiNo & Me.txtCode.Text
            lfilMFIdx.mstrRecordToSave = lstrRecToSave

            'save the master file
            If Not lfilMFIdx.SaveRecord(lenOption, MasterFile, Me) Then
                ' SaveRecord is passed this form and reports its own outcome; here a failure only
                ' resets the cursor and returns False.
                Me.Cursor = Cursors.Default
                Return False
            End If

            ' The mode is not changed after a successful add, so a second save from the same form
            ' still runs the add path and its existence check.
            If _Mode = DATA_FORM_MODE.ADD_RECORD_MODE Then
                DisplayMessage("Add complete.")
            Else
                If _boofromDelete Then
                    DisplayMessage("Delete complete.")
                Else
                    DisplayMessage("Update complete.")
                End If
            End If

            ' Going through the property also clears the "*" in the status strip.
            Me.Dirty = False               'reset the dirty flag after any possible data movement
            Me.Cursor = Cursors.Default

            Return True

        Catch ex As Exception
            ' The exception text is shown as the status message, so errors such as a combo with no
            ' selection reach the user.
            Me.Cursor = Cursors.Default
            DisplayMessage(ex.Message)
            Return False

        End Try
    End Function

    '***************************************************************************
    ' rules: test the values of the screen fields to determine if they are valid.
    '
    ' return: true if all of the fields are ok, false if any field has an error.
    '***************************************************************************
    Private Function VerifyData(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify

        ' Checks run in a fixed order: code, name, abbreviation, first plan, M and D required
        ' rules, then M and D value lists. The first failure shows a message, moves focus to the
        ' field and returns False.
        Dim arrFound() As DataRow
        Dim lblnHold As Boolean = True

        ' Commits any edit still open in the grid, so the plan cell read below holds the user's
        ' latest choice.
        Me.ValidateChildren()    'validates grid

        Try
            ' These required checks compare the raw text, so a value of only spaces passes.
            If Me.txtCode.Text = "" Then DisplayMessage("Code is required") : Me.txtCode.Focus() : Return False
            If Me.txtName.Text = "" Then DisplayMessage("Name is required") : Me.txtName.Focus() : Return False
            If Me.txtAbbrev.Text = "" Then DisplayMessage("Abbr is required") : Me.txtAbbrev.Focus() : Return False

            ' Row 0, column 0 must hold a plan. Nothing and "" both fail. With no grid rows the
            ' indexer throws, and the catch returns False without a message.
            If Not Me.qgrdPlanCode.Item(_GRD_PLAN_TYPE1, 0).Value Is Nothing Then
                If Me.qgrdPlanCode.Item(_GRD_PLAN_TYPE1, 0).Value.ToString = "" Then DisplayMessage("The first Plan Code is required") : qgrdPlanCode.Focus() : Return False
            Else
                DisplayMessage("The first Plan Code is required") : qgrdPlanCode.Focus() : Return False

            End If

            ' With SeparateValues off, a required M needs at least one non-blank character. With
            ' it on, the next check needs two.
            If UserSecurityManager.USERSEC_BMFLDM.MRequired AndAlso Trim(Me.txtM.Text) = "" Then
                If Not UserSecurityManager.USERSEC_BMFLDM.SeparateValues Then DisplayMessage(Mid(Me.QssLabel14.Text, 1, 1) & " is required") : Me.txtM.Focus() : Return False
            End If

            ' Example: SeparateValues on and txtM "A" gives a trimmed length of 1, so both
            ' characters are demanded. An empty M also fails here.
            If UserSecurityManager.USERSEC_BMFLDM.MRequired AndAlso Trim(Me.txtM.Text).Length < 2 AndAlso UserSecurityManager.USERSEC_BMFLDM.SeparateValues Then
                DisplayMessage("Both charagers of " & Mid(Me.QssLabel14.Text, 1, 1) & " are required") : Me.txtM.Focus() : Return False
            End If

            If UserSecurityManager.USERSEC_BMFLDD.DRequired AndAlso Trim(Me.txtD.Text) = "" Then
                DisplayMessage(Mid(Me.QssLabel15.Text, 1, 1) & " is required") : Me.txtD.Focus() : Return False
            End If

            If Me.txtM.Text <> "" Then
                Select Case UserSecurityManager.USERSEC_BMFLDM.SeparateValues
                    Case True
                        ' Each character is looked up on its own after padding to 2. Example: an
                        ' optional M of "A" becomes "A ", so "A" must be in DTFirstCharacter and a
                        ' space must be in DTSecondCharacter.
                        arrFound = UserSecurityManager.USERSEC_BMFLDM.DTFirstCharacter.Select("Value = '" & Mid((Me.txtM.Text.ToUpper.PadRight(2, " "c)), 1, 1) & "'")
                        If arrFound Is Nothing Or arrFound.Length = 0 Then
                            DisplayMessage("Valid values for byte 1 of " & Me.QssLabel14.Text & " " & UserSecurityManager.USERSEC_BMFLDM.StrFirstCharacter)
                            Me.txtM.Focus() : Return False
                        End If
                        arrFound = UserSecurityManager.USERSEC_BMFLDM.DTSecondCharacter.Select("Value = '" & Mid((Me.txtM.Text.ToUpper.PadRight(2, " "c)), 2, 1) & "'")
                        If arrFound Is Nothing Or arrFound.Length = 0 Then
                            DisplayMessage("Valid values for byte 2 of " & Me.QssLabel14.Text & " " & UserSecurityManager.USERSEC_BMFLDM.StrSecondCharacter)
                            Me.txtM.Focus() : Return False
                        End If

                    Case False
                        ' The whole padded 2-character value must appear in DTCombined. Example:
                        ' "B" is looked up as "B ".
                        arrFound = UserSecurityManager.USERSEC_BMFLDM.DTCombined.Select("Value = '" & Me.txtM.Text.ToUpper.PadRight(2, " "c) & "'")
                        If arrFound Is Nothing Or arrFound.Length = 0 Then
                            DisplayMessage("Valid values for " & Me.QssLabel14.Text & " " & UserSecurityManager.USERSEC_BMFLDM.StrCombined)
                            Me.txtM.Focus() : Return False
                        End If

                End Select

            End If

            ' D is upper-cased but not padded before the lookup in DTValid.
            If Me.txtD.Text <> "" Then
                arrFound = UserSecurityManager.USERSEC_BMFLDD.DTValid.Select("Value = '" & Me.txtD.Text.ToUpper & "'")
                If arrFound Is Nothing Or arrFound.Length = 0 Then
                    DisplayMessage("Valid values for " & Me.QssLabel15.Text & " " & UserSecurityManager.USERSEC_BMFLDD.StrValid)
                    Me.txtD.Focus() : Return False
                End If
            End If

        Catch ex As Exception
            ' Any exception during the checks counts as a failure, with no message of its own.
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Only the form's direct child controls are visited, matched by type name; controls inside
    ''' other containers and the plan grid are left as they are.
    ''' </summary>
    Private Sub ClearScreen()  'clear all controls on the form
        Dim ctl1 As Control
        Dim strType As String

        Try
            For Each ctl1 In Me.Controls    'get all of the controls on the form
                strType = TypeName(ctl1)
                Select Case strType
                    Case "QSSTextBox"

                        ' txtFY is the one text box kept.
                        If ctl1.Name = "txtFY" Then
                            'leave the FY alone

                        Else
                            ctl1.Text = ""
                        End If

                    Case "QSSComboBox"

                        ' Setting SelectedValue can throw or leave no selection when no row
                        ' matches. The tries set "", then " ", then "" again, each inside its own
                        ' Try, and stop as soon as a selection exists.
                        With CType(ctl1, QSSSystem.GUI.Controls.QSSComboBox)
                            Try
                                .SelectedValue = ""
                            Catch ex As Exception
                            End Try
                            If .SelectedValue Is Nothing Then
                                Try
                                    .SelectedValue = " "
                                Catch ex As Exception
                                End Try
                            End If
                            If .SelectedValue Is Nothing Then
                                Try
                                    .SelectedValue = ""
                                Catch ex1 As Exception
                                End Try
                            End If
                        End With

                    Case "QSSCheckBox"

                        ' Clearing fires the text and selection change handlers, which can set
                        ' _Dirty to True.
                        CType(ctl1, QSSSystem.GUI.Controls.QSSCheckBox).Checked = False

                End Select
            Next

            ctl1 = Nothing

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Sets the toolbar and menu state for the current mode, then disables M and D when their
    ''' security lists are empty. Controls are only switched as each mode case lists them; nothing
    ''' here turns back on what an earlier call turned off.
    ''' </summary>
    Private Sub EnableDisableFields()
        Dim ctl1 As System.Windows.Forms.Control

        Try
            Select Case Me.Mode
                ' Adding allows no navigation or delete, and the code box is editable because it
                ' becomes the new key.
                Case DATA_FORM_MODE.ADD_RECORD_MODE
                    Me.tslAudit.Visible = False
                    Me.mnuDelete.Enabled = False : Me.tsbDelete.Enabled = False
                    Me.mnuFirst.Enabled = False : Me.tsbFirst.Enabled = False
                    Me.mnuPrevious.Enabled = False : Me.tsbPrevious.Enabled = False
                    Me.mnuNext.Enabled = False : Me.tsbNext.Enabled = False
                    Me.mnuLast.Enabled = False : Me.tsbLast.Enabled = False
                    Me.mnuClear.Enabled = True : Me.tsbClear.Enabled = True
                    Me.txtCode.Enabled = True
                ' The code is the record key, so it is locked in update mode. First and Previous
                ' are enabled unless the main grid is on its first row; Next and Last unless it is
                ' on its last row.
                Case DATA_FORM_MODE.UPDATE_RECORD_MODE
                    Me.mnuClear.Enabled = False : Me.tsbClear.Enabled = False
                    Me.mnuFirst.Enabled = Not EntryPoint._MainForm.OnFirstRow : Me.tsbFirst.Enabled = Not EntryPoint._MainForm.OnFirstRow
                    Me.mnuPrevious.Enabled = Not EntryPoint._MainForm.OnFirstRow : Me.tsbPrevious.Enabled = Not EntryPoint._MainForm.OnFirstRow
                    Me.mnuNext.Enabled = Not EntryPoint._MainForm.OnLastRow : Me.tsbNext.Enabled = Not EntryPoint._MainForm.OnLastRow
                    Me.mnuLast.Enabled = Not EntryPoint._MainForm.OnLastRow : Me.tsbLast.Enabled = Not EntryPoint._MainForm.OnLastRow
                    Me.txtCode.Enabled = False
                Case DATA_FORM_MODE.INQUIRE_RECORD_MODE
                    Me.mnuSave.Enabled = False : Me.tsbSave.Enabled = False
                    Me.mnuDelete.Enabled = False : Me.tsbDelete.Enabled = False
                    Me.mnuClear.Enabled = False : Me.tsbClear.Enabled = False
                    Me.mnuFirst.Enabled = Not EntryPoint._MainForm.OnFirstRow : Me.tsbFirst.Enabled = Not EntryPoint._MainForm.OnFirstRow
                    Me.mnuPrevious.Enabled = Not EntryPoint._MainForm.OnFirstRow : Me.tsbPrevious.Enabled = Not EntryPoint._MainForm.OnFirstRow
                    Me.mnuNext.Enabled = Not EntryPoint._MainForm.OnLastRow : Me.tsbNext.Enabled = Not EntryPoint._MainForm.OnLastRow
                    Me.mnuLast.Enabled = Not EntryPoint._MainForm.OnLastRow : Me.tsbLast.Enabled = Not EntryPoint._MainForm.OnLastRow
                    ' Every direct child control except tool strips and menu strips is disabled,
                    ' so the record cannot be edited while the toolbar still works.
                    For Each ctl1 In Me.Controls
                        If Not TypeOf (ctl1) Is ToolStrip AndAlso Not TypeOf (ctl1) Is MenuStrip Then ctl1.Enabled = False
                    Next
                    ' Re-enabled after the loop so that records can still be picked from the
                    ' sibling list in inquiry mode.
                    Me.cboSiblings.Enabled = True

            End Select

            ' An empty DTCombined or DTValid means there are no values to validate against, so the
            ' field stays disabled in every mode.
            If UserSecurityManager.USERSEC_BMFLDM.DTCombined.Rows.Count = 0 Then Me.txtM.Enabled = False
            If UserSecurityManager.USERSEC_BMFLDD.DTValid.Rows.Count = 0 Then Me.txtD.Enabled = False

        Catch ex As Exception

        End Try

    End Sub

    '***************************************************************************
    ' rules: set the form state using the value passed
    '
    ' return: none
    '***************************************************************************
    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        ' Errors are ignored, which includes the case where the status strip manager does not
        ' exist yet.
        Try
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception
        End Try

        ' Inquiry mode clears Dirty through the property. The Dirty setter also forces the value
        ' to False when _Mode is 0.
        If datamode = DATA_FORM_MODE.INQUIRE_RECORD_MODE Then Dirty = False

    End Sub
    Private Sub SetUpStatusStrips()
        ' This must come before anything sets Dirty through its property for the "*" to show.
        Me._SSManager = New QSSNetBase.QSSStatusStripManager(Me)

        Me._SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, QSSStatusStripMode.QSS_STATUSSTRIP_STANDARD_MODE, Me.Mode)
        Me.ssStatus.BringToFront()
        ' The caption combines the title set from MasterFile with the user's district number and
        ' the district record's name.
        QSSNetBase.CoreRoutines.SetupFormCaption(Me, Me._MyTitle, QSSClass.UserDiNo & " - " & CurrentDistRecord.Name, "HR/Benefits")
    End Sub

    ''' <summary>
    ''' The same icon goes on each menu item and its matching toolbar button; the tooltips show the
    ''' shortcut keys.
    ''' </summary>
    Private Sub SetupIcons()

        Me.Icon = QSSGlobal.GetQSSIcon("icoQSSPERSONNEL24")

        Me.mnuSave.Image = QSSGlobal.GetQSSIcon("icoDISJ24").ToBitmap
        Me.tsbSave.Image = QSSGlobal.GetQSSIcon("icoDISJ24").ToBitmap
        Me.tsbSave.ToolTipText = "Save - [F9]"

        Me.mnuExit.Image = QSSGlobal.GetQSSIcon("icoEXITS24").ToBitmap
        Me.tsbExit.ToolTipText = "Close/Cancel - [F12]"
        Me.tsbExit.Image = QSSGlobal.GetQSSIcon("icoEXITS24").ToBitmap

        Me.mnuClear.Image = QSSGlobal.GetQSSIcon("icoERASE24").ToBitmap
        Me.tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        Me.tsbClear.Image = QSSGlobal.GetQSSIcon("icoERASE24").ToBitmap

        Me.mnuDelete.Image = QSSGlobal.GetQSSIcon("icoDELETE24").ToBitmap
        Me.tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        Me.tsbDelete.Image = QSSGlobal.GetQSSIcon("icoDELETE24").ToBitmap

        Me.mnuFirst.Image = QSSGlobal.GetQSSIcon("icoSTART24").ToBitmap
        Me.tsbFirst.ToolTipText = "First - [Shift + F5]"
        Me.tsbFirst.Image = QSSGlobal.GetQSSIcon("icoSTART24").ToBitmap

        Me.mnuNext.Image = QSSGlobal.GetQSSIcon("icoNEXT24").ToBitmap
        Me.tsbNext.ToolTipText = "Next - [F6]"
        Me.tsbNext.Image = QSSGlobal.GetQSSIcon("icoNEXT24").ToBitmap

        Me.mnuPrevious.Image = QSSGlobal.GetQSSIcon("icoPREVIOUS24").ToBitmap
        Me.tsbPrevious.ToolTipText = "Previous - [F5]"
        Me.tsbPrevious.Image = QSSGlobal.GetQSSIcon("icoPREVIOUS24").ToBitmap

        Me.mnuLast.Image = QSSGlobal.GetQSSIcon("icoLAST24").ToBitmap
        Me.tsbLast.ToolTipText = "Last - [Shift + F6]"
        Me.tsbLast.Image = QSSGlobal.GetQSSIcon("icoLAST24").ToBitmap

        Me.mnuPrintScreen.Image = QSSGlobal.GetQSSIcon("icoPRINTSCREEN24").ToBitmap
        Me.tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        Me.tsbPrintScreen.Image = QSSGlobal.GetQSSIcon("icoPRINTSCREEN24").ToBitmap

    End Sub

    '***************************************************************************
    ' rules: take the strings that were passed in, separate the date into it
    '   appropriate components, convert to strings for display, and create
    '   the string to be put on the form.
    '
    ' return: a string built from the data passed in.  the format is:
    '       UserId concat "-" concat mm/dd/yyyy concat hh:mm:ss
    '***************************************************************************
    Friend Function CreateAuditInfo(ByVal strID As String, _
                                           ByVal strDate As Date, _
                                           ByVal strTime As Integer) As String
        ''format looks like: mm/dd/yyyy-hh:mm:ss

        Dim strDisplay As String = ""

        Try

            ' Example: strID " AB " and strTime 93015 give "AB-" plus the formatted date, then "-"
            ' plus GetTimeFormatted("00093015"). If any part throws, the result stays "".
            strDisplay = strID.Trim & "-" & modGlobal.getMMDDYYYYDateFromDate(strDate) & _
                         "-" & GetTimeFormatted(CType(strTime, String).PadLeft(8, "0"c))

        Catch ex As Exception

        End Try

        Return strDisplay

    End Function

    ''' <summary>
    ''' Every validation and save message ends up in tslStatus. A later call replaces the previous
    ''' text.
    ''' </summary>
    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage

        Try
            If Me.tslStatus Is Nothing Then Exit Sub
            Me.tslStatus.Text = pstrMessage
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Fetches the record for the main grid's current row into _PackageCode, fills the controls
    ''' through Setdata, and then refreshes the button states even after an error.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Dim lintRC As String

        Try
            'setup call structure
            Dim sfr As New GlobalServerCalls.RecordCall
            With sfr
                .District = QSSClass.UserDiNo
                .FY = QSSClass.UserYear
                ' The key is the district followed by the main grid's column 0 code. The code box
                ' is used only when that cell is Nothing.
                If Not IsNothing(EntryPoint._MainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._MainForm.qgrdMasterFileData.GetCurrentRow)) Then
                    .MFKey = QSSClass.UserDiNo & EntryPoint._MainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._MainForm.qgrdMasterFileData.GetCurrentRow).ToString
                Else
                    .MFKey = ""
                    .MFKey = QSSClass.UserDiNo & Me.txtCode.Text
                End If
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With
            'Get the file
            lintRC = GlobalServerCalls.CallForMasterfileRecord(sfr, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)
            Select Case lintRC
                ' Only the "03" result is decoded, from the first GetSize characters of the last
                ' record the server returned. A decode error leaves _PackageCode as it was.
                Case "03" 'marker and message
                    Try
                        'pull the marker back out

                        _PackageCode = _PackageCode.FromString(GlobalServerCalls._LastMFRecord.Substring(0, M_PACKAGE_CODE.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)

                    Catch ex As Exception
                    End Try
                ' Every result other than "03" shows the same message and leaves _PackageCode
                ' unchanged.
                Case "04"
                    DisplayMessage("Server did not respond")
                Case Else
                    DisplayMessage("Server did not respond")
            End Select

            ' BpkPackage stays Nothing until a record has decoded once. After that a failed fetch
            ' still redisplays the previous record's values.
            If Not IsNothing(_PackageCode.BpkPackage) Then Me.Setdata(Nothing)
        Catch ex As Exception

        End Try
        Call EnableDisableFields()

    End Sub
    ''' <summary>
    ''' Returns True when the server returns a record for key and its No field decodes to something
    ''' other than Nothing. Any other result, or any exception, returns False.
    ''' </summary>
    Public Function DoesRecordExist(ByVal key As String) As Boolean
        Dim lintRC As String

        Try
            'build structure for call
            Dim rc As New GlobalServerCalls.RecordCall
            Dim pvd As New VOL_DEDS

            With rc
                .District = QSSClass.UserDiNo
                .FY = QSSClass.UserYear
                .MFKey = key
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            ' This call passes an extra True argument that the fetch in
            ' GetComplicatedMasterFileRecord does not.
            lintRC = GlobalServerCalls.CallForMasterfileRecord(rc, GlobalServerCalls.MFOption.MF_OPTION_GET, True, 0, 0)

            Select Case lintRC
                Case "03" 'marker and message
                    Try
                        pvd = New VOL_DEDS
                        pvd = pvd.FromString(GlobalServerCalls._LastMFRecord.Substring(0, VOL_DEDS.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                    Catch ex As Exception
                    End Try
            End Select
            ' pvd starts as a new VOL_DEDS, so No stays Nothing when the result was not "03" or
            ' decoding failed.
            If Not IsNothing(pvd.No) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
        End Try

        Return False

    End Function

    ''' <summary>
    ''' Rebuilds the sibling combo from pstrSibs, one record per entry, and selects the main grid's
    ''' current code. The work runs under _FormLoading so binding the combo never triggers a fetch.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Dim lintCount As Integer
        Dim lstrhold As String
        Dim ldrrwTemp As DataRow

        Try
            _FormLoading = True

            ' A new table on each call so repeated loads do not add columns twice.
            _Siblings = New DataTable

            With _Siblings
                .Clear()
                .Columns.Add("Key", Type.GetType("System.String"))
                .Columns.Add("Description", Type.GetType("System.String"))

                For lintCount = 0 To UBound(pstrSibs)
                    lstrhold = pstrSibs(lintCount)

                    ldrrwTemp = .NewRow
                    ' Characters 1 to 30 give the key and 31 to 60 the description. Example: "ABC"
                    ' padded to 30 followed by "Sample" gives Key "ABC" and Description "ABC -
                    ' Sample".
                    ldrrwTemp.Item("Key") = RTrim(Mid(lstrhold, 1, 30))
                    ldrrwTemp.Item("Description") = RTrim(Mid(lstrhold, 1, 30)) & " - " & RTrim(Mid(lstrhold, 31, 30))
                    .Rows.Add(ldrrwTemp)
                Next
            End With

            With Me.cboSiblings          'load this with the data records
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    ' The key has no district prefix, matching the code in the main grid. A
                    ' missing cell or a value not in the list is ignored.
                    .SelectedValue = EntryPoint._MainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._MainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim
                Catch ex As Exception
                End Try
            End With

        Catch ex As Exception
        Finally
            ' In Finally so the flag is cleared even when loading fails.
            _FormLoading = False
        End Try
    End Sub
    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord
    End Sub

    ''' <summary>
    ''' Copies _PackageCode into the controls and turns its 20 plan slots into 10 grid rows. The
    ''' pvarData argument is not read. _FormLoading is held so the sibling combo does not fetch
    ''' again.
    ''' </summary>
    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Dim lintCount As Integer            'pointer for plan types
        Dim lstrTest As String              'plan code being tested
        Dim arrFound() As DataRow           'arry used to find missing plan type(s)
        Dim ldrrwTemp As DataRow            'temp row for planning expense table

        Try
            _FormLoading = True
            _DDLoading = True

            With _PackageCode
                ' In add mode the code and audit text are left as they are, so a record preloaded
                ' as a template does not replace the code being entered.
                If Mode <> DATA_FORM_MODE.ADD_RECORD_MODE Then      'set package key
                    Me.txtCode.Text = .BpkPackage
                    Me.tslAudit.Text = CreateAuditInfo(.BpkAuditId, .BpkAuditDate, .BpkAuditTime)
                End If
                Me.txtName.Text = .BpkName
                Me.txtAbbrev.Text = .BpkNameAbbr
                Me.txtM.Text = .BpkDftUserFieldM
                Me.txtD.Text = .BpkDftUserFieldD
                ' Each combo is set by stored code. A code with no matching row leaves that combo
                ' without the intended choice.
                Me.qcboAmounts.SelectedValue = .BpkDftEmpxRule
                Me.qcboCobraFlag.SelectedValue = .BpkDftCobra
                Me.qcboCoverageLevel.SelectedValue = .BpkDftLevel
                Me.qcboFTE.SelectedValue = .BpkDftFteCalc
                Me.qcboFTELock.SelectedValue = .BpkDftFteLock
                Me.qcboSalary.SelectedValue = .BpkDftSalCalc
                Me.qcboSalaryLock.SelectedValue = .BpkDftSalLock
                Me.qcboSect125.SelectedValue = .BpkDftSection125
                If .BpkDftPrimary = "Y" Then Me.qchkPrimaryCoverage.Checked = True Else Me.qchkPrimaryCoverage.Checked = False

                ' The grid is rebuilt from scratch for each record.
                _PlanTypeGrid.Rows.Clear()

                lintCount = 0           'go through the table setting up the grid

                Do
                    'two at a time
                    'plan 1
                    lstrTest = Trim(.BpkPlan(lintCount))
                    ' A stored code missing from _PlanType is added as a "Not on file" row first,
                    ' so the grid's combo cell has a matching list item to show. Otherwise the
                    ' cell's value would not be in its list.
                    If lstrTest <> "" Then
                        arrFound = _PlanType.Select("Value = '" & lstrTest & "'")

                        If arrFound Is Nothing OrElse arrFound.Length = 0 Then
                            ldrrwTemp = _PlanType.NewRow
                            ldrrwTemp("Value") = .BpkPlan(lintCount)
                            ldrrwTemp("Description") = " - Not on file"
                            ldrrwTemp("CodeDescription") = .BpkPlan(lintCount) & " - Not on file"
                            ldrrwTemp("DescriptionCode") = "Not on file (" & .BpkPlan(lintCount) & ")"
                            _PlanType.Rows.Add(ldrrwTemp)
                        End If
                    End If
                    'plan 2
                    lstrTest = Trim(.BpkPlan(lintCount + 1))
                    If lstrTest <> "" Then
                        arrFound = _PlanType.Select("Value = '" & lstrTest & "'")
                        If arrFound Is Nothing OrElse arrFound.Length = 0 Then
                            ldrrwTemp = _PlanType.NewRow
                            ldrrwTemp("Value") = .BpkPlan(lintCount + 1)
                            ldrrwTemp("Description") = " - Not on file"
                            ldrrwTemp("CodeDescription") = .BpkPlan(lintCount + 1) & " - Not on file"
                            ldrrwTemp("DescriptionCode") = "Not on file (" & .BpkPlan(lintCount + 1) & ")"
                            _PlanType.Rows.Add(ldrrwTemp)
                        End If
                    End If
                    'make the row
                    ldrrwTemp = _PlanTypeGrid.NewRow
                    ' Row n holds slots 2n and 2n+1. Example: the first pass fills row 0 from
                    ' slots 0 and 1, and the last pass, at lintCount 18, fills row 9 from slots 18
                    ' and 19. This is the 10-row shape that SaveData reads back.
                    ldrrwTemp(_GRD_PLAN_TYPE1_NAME) = Trim(.BpkPlan(lintCount))
                    ldrrwTemp(_GRD_PLAN_TYPE2_NAME) = Trim(.BpkPlan(lintCount + 1))
                    _PlanTypeGrid.Rows.Add(ldrrwTemp)

                    lintCount += 2
                Loop While lintCount <= 18
            End With

            'FYI - NOTE we do not save the current plans, that goes at the FY level, not the district level.
        Catch ex As Exception
        Finally
            ' Setting the controls above fired the change handlers and set _Dirty. Resetting it
            ' here, through the property, makes a freshly loaded record start clean.
            Dirty = False
            _FormLoading = False
        End Try

    End Sub

    ''' <summary>
    ''' Unhooks itself from the server timeout notification and clears the shared _IsProcessing
    ''' flag. Being Shared, it affects every open instance of this form.
    ''' </summary>
    Friend Shared Sub HandleTimeout(ByVal sender As System.Object)

        Try
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception

        End Try

        _IsProcessing = False

    End Sub

    ''' <summary>
    ''' Joins the text of controls named txtCode1 to txtCode5, each padded to 4, and skips any name
    ''' the form does not contain. Example: "AB" and "C" in the first two give "AB  C   ".
    ''' </summary>
    Private Function GetCurrentCode() As String
        Dim lintCount As Integer = 1        'pointer to code basis
        Dim lstrText As String = ""         'hold fin org code

        Do
            'loop thru the controls, get the string for each until exhausted
            Dim lstrName As String = "txtCode" & lintCount.ToString
            ' ContainsKey only looks at the form's direct child controls.
            If Me.Controls.ContainsKey(lstrName) Then
                Dim lfinControl As QSSSystem.GUI.Controls.QSSTextBox = CType(Me.Controls(lstrName), QSSSystem.GUI.Controls.QSSTextBox)
                lstrText &= lfinControl.Text.PadRight(4, " "c)
            End If
            lintCount += 1
        Loop While lintCount <= 5

        GetCurrentCode = lstrText

    End Function

    Private Sub txtCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Me._Dirty = True
    End Sub

    ''' <summary>
    ''' Handles code, abbreviation and name edits. It writes _Dirty directly, so the status-strip
    ''' "*" and the inquiry-mode reset in the Dirty setter are bypassed.
    ''' </summary>
    Private Sub txtAbbrev_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCode.TextChanged, txtAbbrev.TextChanged, txtName.TextChanged
        Me._Dirty = True

    End Sub

    ''' <summary>
    ''' Any selection change in the eight lookup combos marks the form dirty, including changes made
    ''' by Setdata and ClearScreen.
    ''' </summary>
    Private Sub qcboAmounts_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles qcboAmounts.SelectedValueChanged, qcboCobraFlag.SelectedValueChanged, qcboCoverageLevel.SelectedValueChanged, qcboFTE.SelectedValueChanged, qcboFTELock.SelectedValueChanged, qcboSalary.SelectedValueChanged, qcboSalaryLock.SelectedValueChanged, qcboSect125.SelectedValueChanged
        Me._Dirty = True

    End Sub

    ''' <summary>
    ''' Plan grid edits mark the form dirty once the cell value is committed.
    ''' </summary>
    Private Sub qgrdPlanCode_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles qgrdPlanCode.CellValueChanged
        Me._Dirty = True

    End Sub

End Class
