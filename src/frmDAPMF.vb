' Holds the state of a partial Windows Forms form class that also implements
' _IComplicatedMasterFile, and defines no procedures of its own. Most of the state is
' System.Data.DataTable fields, each created empty by its New initializer when an instance of the
' form is constructed; most groups of tables have one Boolean ...ColumnsAdded flag, which starts
' False. Fields marked Shared exist once for every instance of the form, so a value one open form
' sets is seen by every other. Two sets of Integer constants give fixed column positions, and
' their values overlap.
Imports TELTANORSystem
Imports TELTANORSystem.TELTANORNetBase.TELTANORBaseForm
Imports TELTANORSystem.TELTANORNetBase.TELTANORFormMode
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.Databases
Imports TELTANORSystem.ConstantsAndStructures

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDAPMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Form Controls"
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    '04/30/2012 Add command to add a record without doing a preload
#End Region

#Region "Variables"

#Region "Form Control Variables"
    ''' <summary>
    ''' Declared without New, so this is Nothing until something assigns a CMasterfile to it.
    ''' </summary>
    Private _MasterFile As CMasterfile
    '04/30/2014 Toolstripmanager control replaced with NETstrip manager (from TELTANORNetbase)
    Private _SSManager As TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager
#End Region
#Region "Form Event Variables"
    ''' <summary>
    ''' An Enum field that is never assigned holds 0, which is the member whose value is 0 if the
    ''' enumeration has one.
    ''' </summary>
    Private _Mode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE
    ''' <summary>
    ''' These Boolean fields all start False on each new instance.
    ''' </summary>
    Private _CalledGetRecord As Boolean
    Private _MySetup As Boolean

    Private _Dirty As Boolean
#End Region
#Region "Form Data Variables"
    Private _MyTitle As String

    ''' <summary>
    ''' Shared, so one flag covers all instances; setting it in one form makes it True for every
    ''' other open form of this class.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
#End Region

    ''' <summary>
    ''' A single Shared proxy reference for the whole class, Nothing until it is assigned, and kept
    ''' after any one form instance goes away.
    ''' </summary>
    Private Shared _SearchSocket As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy

#Region "Control Flags"
    Private _MyDistRecord As TELTANORSystem.Databases.GLDSYS.DISTRICT
    ''' <summary>
    ''' Starts False on each instance, separately from _MyDistRecord; nothing in these declarations
    ''' keeps the two in step.
    ''' </summary>
    Private _MyDistrictFound As Boolean
    Private _PositionRecord As TELTANORSystem.Databases.PERPAY.D_DIST_POSITION
    Private _SupPositionRecord As TELTANORSystem.Databases.PERPAY.D_DIST_POSITION
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until ReDim or assignment; reading Length
    ''' or indexing it before then throws NullReferenceException.
    ''' </summary>
    Private _AccountRecord() As TELTANORSystem.Databases.PERPAY.D_POSITION_ACCT
    Private _RequiredRecord As TELTANORSystem.Databases.PERPAY.D_PC_POS_REQ
#End Region

    ''' <summary>
    ''' Shared, so once True it stays True for instances created later until something sets it back.
    ''' </summary>
    Private Shared _masterfilesReceived As Boolean

#Region "Data Tables"
    ''' <summary>
    ''' Friend rather than Private, so any code in the same assembly can read or replace these six
    ''' tables.
    ''' </summary>
    Friend _TestInfoDataSet As New System.Data.DataTable
    Friend _TestInfo2DataSet As New System.Data.DataTable
    Friend _TestInfo3DataSet As New System.Data.DataTable
    Friend _TestInfo4DataSet As New System.Data.DataTable
    Friend _TestInfo5DataSet As New System.Data.DataTable
    Friend _TestInfo6DataSet As New System.Data.DataTable
    ''' <summary>
    ''' One flag is declared for the group of six TestInfo tables, not one per table.
    ''' </summary>
    Friend _TestInfoColumnsAdded As Boolean
    Friend _JobCodeDataSet As New System.Data.DataTable
    Friend _JobCodeColumnsAdded As Boolean
    Friend _XColDataSet As New System.Data.DataTable
    Friend _XColColumnsAdded As Boolean
    ''' <summary>
    ''' Shared array, so every form instance sees the same job category entries, while
    ''' _JobCategoriesDataSet below is separate for each instance.
    ''' </summary>
    Private Shared _JobCategories() As TELTANORSystem.Databases.PERPAY.M_JOB_CAT
    Private _JobCategoriesDataSet As New System.Data.DataTable
    Private _JobCategoriesColumnsAdded As Boolean
    Private _StatusDataTable As New System.Data.DataTable
    Private _StatusColumnsAdded As Boolean
    ''' <summary>
    ''' Twenty-four Required tables are declared here, and _RequiredColumnsAdded below is the only
    ''' flag for the whole group.
    ''' </summary>
    Private _RequiredDataSet As New System.Data.DataTable
    Private _Required2DataSet As New System.Data.DataTable
    Private _Required3DataSet As New System.Data.DataTable
    Private _Required4DataSet As New System.Data.DataTable
    Private _Required5DataSet As New System.Data.DataTable
    Private _Required6DataSet As New System.Data.DataTable
    Private _Required7DataSet As New System.Data.DataTable
    Private _Required8DataSet As New System.Data.DataTable
    Private _Required9DataSet As New System.Data.DataTable
    Private _Required10DataSet As New System.Data.DataTable
    Private _Required11DataSet As New System.Data.DataTable
    Private _Required12DataSet As New System.Data.DataTable
    Private _Required13DataSet As New System.Data.DataTable
    Private _Required14DataSet As New System.Data.DataTable
    Private _Required15DataSet As New System.Data.DataTable
    Private _Required16DataSet As New System.Data.DataTable
    Private _Required17DataSet As New System.Data.DataTable
    Private _Required18DataSet As New System.Data.DataTable
    Private _Required19DataSet As New System.Data.DataTable
    Private _Required20DataSet As New System.Data.DataTable
    Private _Required21DataSet As New System.Data.DataTable
    Private _Required22DataSet As New System.Data.DataTable
    Private _Required23DataSet As New System.Data.DataTable
    Private _Required24DataSet As New System.Data.DataTable
    Private _RequiredColumnsAdded As Boolean
    Private _RolloverDataSet As New System.Data.DataTable
    Private _RolloverColumnsAdded As Boolean
    Private _PosBenefitsDataSet As New System.Data.DataTable
    Private _PosBenefitsColumnsAdded As Boolean
    Private _ProjectedOpenDataSet As New System.Data.DataTable
    Private _ProjectedOpenColumnsAdded As Boolean
    Private _JobSharingDataSet As New System.Data.DataTable
    Private _JobSharingColumnsAdded As Boolean
    Private _LocationDataSet As New System.Data.DataTable
    Private _AbtLocationDataSet As New System.Data.DataTable
    Private _LocationColumnsAdded As Boolean
    Private _WorkCalendarDataSet As New System.Data.DataTable
    Private _WorkCalendarColumnsAdded As Boolean
    Private _PositionDataSet As New System.Data.DataTable
    Private _PositionColumnsAdded As Boolean
    Private _CalcFlagDataSet As New System.Data.DataTable
    Private _CalcFlagColumnsAdded As Boolean
    Private _ContractTypeDataSet As New System.Data.DataTable
    Private _ContractTypeColumnsAdded As Boolean
    ''' <summary>
    ''' Each ...ColumnsAdded flag and table is per instance, but the _requested... flags are Shared,
    ''' so a True set by one instance is already True in any instance constructed afterwards.
    ''' </summary>
    Private Shared _requestedContractType As Boolean
    Private _ExperienceDataSet As New System.Data.DataTable
    ''' <summary>
    ''' Three numbered Experience tables follow the base one and share the single
    ''' _ExperienceColumnsAdded flag.
    ''' </summary>
    Private _Experience1DataSet As New System.Data.DataTable
    Private _Experience2DataSet As New System.Data.DataTable
    Private _Experience3DataSet As New System.Data.DataTable
    Private _ExperienceColumnsAdded As Boolean
    Private _SeniorityDataSet As New System.Data.DataTable
    Private _SeniorityColumnsAdded As Boolean
    Private Shared _requestedSeniority As Boolean
    Private _CredentialsDataSet As New System.Data.DataTable
    Private _Credentials2DataSet As New System.Data.DataTable
    Private _Credentials3DataSet As New System.Data.DataTable
    Private _CredentialsColumnsAdded As Boolean
    ''' <summary>
    ''' Shared like the other _requested... flags, with the same rule for later instances.
    ''' </summary>
    Private Shared _requestedCredentials As Boolean
    Private _DegreeDataSet As New System.Data.DataTable
    Private _Degree2DataSet As New System.Data.DataTable
    Private _Degree3DataSet As New System.Data.DataTable
    Private _DegreeColumnsAdded As Boolean
    Private Shared _requestedDegree As Boolean
    Private _ProgramDataSet As New System.Data.DataTable
    Private _Program2DataSet As New System.Data.DataTable
    Private _Program3DataSet As New System.Data.DataTable
    Private _ProgramColumnsAdded As Boolean
    Private Shared _requestedProgram As Boolean
    Private _SubjectDataSet As New System.Data.DataTable
    Private _Subject2DataSet As New System.Data.DataTable
    Private _Subject3DataSet As New System.Data.DataTable
    Private _Subject4DataSet As New System.Data.DataTable
    ''' <summary>
    ''' Subject has six tables in all, the base one and five numbered ones.
    ''' </summary>
    Private _Subject5DataSet As New System.Data.DataTable
    Private _Subject6DataSet As New System.Data.DataTable
    Private _SubjectColumnsAdded As Boolean
    Private Shared _requestedSubject As Boolean
    Private _SkillsDataSet As New System.Data.DataTable
    Private _Skills2DataSet As New System.Data.DataTable
    Private _Skills3DataSet As New System.Data.DataTable
    Private _SkillsColumnsAdded As Boolean
    Private Shared _requestedSkills As Boolean
    Private _BonusCodeDataSet As New System.Data.DataTable
    Private _BonusCode2DataSet As New System.Data.DataTable
    Private _BonusCode3DataSet As New System.Data.DataTable
    Private _BonusCode4DataSet As New System.Data.DataTable
    Private _BonusCode5DataSet As New System.Data.DataTable
    ''' <summary>
    ''' Five BonusCode tables share this one flag, and no Shared _requested... flag is declared for
    ''' them.
    ''' </summary>
    Private _BonusCodeColumnsAdded As Boolean
    Private _FiscalYearDataSet As New System.Data.DataTable
    Private _FiscalYearColumnsAdded As Boolean
#End Region

#Region "Grid Columns"
    ''' <summary>
    ''' Both controls are created with New when the form is constructed, so they are never Nothing
    ''' on a new instance.
    ''' </summary>
    Private internalAcctControl As New TELTANORSystem.GUI.Controls.TELTANORAccountClass
    Private internalMoneyControl As New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Private _AcctCol As New TELTANORSystem.GUI.Controls.TELTANORAccountClassColumn
    Private _LookupCol As New System.Windows.Forms.DataGridViewButtonColumn
    ''' <summary>
    ''' The start and end columns are separate instances of the same column type, so they can be set
    ''' up differently.
    ''' </summary>
    Private _StartCol As New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2Column
    Private _EndCol As New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2Column
    Private _XCol As New System.Windows.Forms.DataGridViewComboBoxColumn
#End Region

#Region "State"
    ''' <summary>
    ''' Unbounded array, Nothing until it is filled or ReDim is used.
    ''' </summary>
    Private _PCRangeDefs() As TELTANORSystem.Databases.PERPAY.D_PC_RANGE_DEF
    Private _holdToLoadCombo As Boolean
    Private _backgroundworkerprocessing As Boolean
    Private _USERSEC_PP0020 As UserSecurityManager.USERSEC_PP0020
    Private _USERSEC_POSOLAP As UserSecurityManager.USERSEC_POSOLAP
    Private _booRecordDeleted As Boolean
    Private _booRecordUpdated As Boolean
    Private _op_factor_hours As Boolean
    Private _booPositionRecordUpdated As Boolean
    Private _booAccountRecordUpdated As Boolean
    Private _booValidatedSuccessful As Boolean
    ''' <summary>
    ''' Typed String, so it starts as Nothing, not False like the Boolean fields around it.
    ''' </summary>
    Private _booValidateError As String
    Private _booDisplayedGridError As Boolean
    ''' <summary>
    ''' A String left unassigned is Nothing, which is not equal by reference to an empty string,
    ''' though VB's = operator treats the two as equal.
    ''' </summary>
    Private AutoPositionNumber As String
    Private _UseOdometer As Boolean
    Private _OverrideOdometer As Boolean
    Private _booDuplicatePosition As Boolean
    Private _CurrentKey As String
    ''' <summary>
    ''' An unassigned Date holds Date.MinValue.
    ''' </summary>
    Private holdDate As Date
    ''' <summary>
    ''' These five text box references have no New, so each is Nothing until some control is
    ''' assigned to it.
    ''' </summary>
    Private dtpBoardApprMaskedTB As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Private dtpPosStartMaskedTB As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Private dtpPosEndMaskedTB As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Private dtpAppOpenMaskedTB As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Private dtpAppCloseMaskedTB As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Private _FormClosing As Boolean
    Private _FormLoaded As Boolean
    Private _LoadingSiblings As Boolean
    ''' <summary>
    ''' _SaveMsg, _EmployeeList, mcdColumnData and mstrGridData are unbounded arrays and stay
    ''' Nothing until filled.
    ''' </summary>
    Private _SaveMsg() As String
    Private _HoldSecurityClassForDropdown As String
    Private _EmployeeList() As EmployeeList
    ''' <summary>
    ''' A DataSet with no New, so Nothing until assigned, unlike the DataTable fields above, which
    ''' are created empty.
    ''' </summary>
    Private _dsEmployeeList As System.Data.DataSet
    Private mcdColumnData() As modGlobal.ColumnData
    Private mstrGridData() As String
    Private _ReloadAfterUpdate As Boolean
    Private _GettingSupPosition As Boolean
    Private _CommittingCboJobCode As Boolean
    Private _TabKeyIsDown As Boolean
    Private _SaveStarted As Boolean
    ''' <summary>
    ''' Both columns are created with New at construction, while _Approval_DataSet between them is
    ''' not created here.
    ''' </summary>
    Private _ApprovCol As New System.Windows.Forms.DataGridViewComboBoxColumn
    Private _Approval_DataSet As System.Data.DataSet
    Private _PercentCol As New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxColumn2
    Private GettingMyOwnSiblings As Boolean
#End Region

#Region "Constants"
    ''' <summary>
    ''' Fixed text held in one constant, so every use of _IV gives the same string.
    ''' </summary>
    Private Const _IV As String = "**Invalid value**"
    ''' <summary>
    ''' Positions 0 to 7, in order: line number, percent, FTE, account lookup, account, start, end,
    ''' and the X column.
    ''' </summary>
    Private Const CLineNum As Integer = 0
    Private Const CPercent As Integer = 1
    Private Const CFTE As Integer = 2
    Private Const CAccountLookup As Integer = 3
    Private Const CAccount As Integer = 4
    Private Const CStart As Integer = 5
    Private Const CEnd As Integer = 6
    Private Const CXColumn As Integer = 7
    ''' <summary>
    ''' A second numbering from 0 to 4; CLine and CLineNum are both 0 and CApprove and CPercent are
    ''' both 1, so using a constant from one set where the other set is meant points to a different
    ''' column without any error.
    ''' </summary>
    Private Const CLine As Integer = 0
    Private Const CApprove As Integer = 1
    Private Const CName As Integer = 2
    Private Const CAuditID As Integer = 3
    Private Const CAuditDate As Integer = 4
#End Region

#End Region

    '10/26/2017 UcD_Dist_Position1 been created to make the PositionRecord available to the test button
    '           in that control.  Assigning a private value here (_PositionRecord will not get the
    '           message broadcast down.
    Private _dummyPositionRecord As TELTANORSystem.Databases.PERPAY.D_DIST_POSITION
    ''' <summary>
    ''' Starts False on each new instance.
    ''' </summary>
    Private _FYDroppedDown As Boolean

End Class
