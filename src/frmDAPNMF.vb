Option Explicit On
Option Strict On

Imports System.Data.SqlClient

Imports TELTANORSystem.ConstantsAndStructures

Imports TELTANORSystem.Databases

Imports TELTANORSystem.GUI.Controls
Imports System.ComponentModel

Imports TELTANORSystem.TELTANORNetBase


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDAPNMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region " Controls "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The DesignerGenerated attribute on the class ties these fields to the Windows Forms
    ''' designer. Each is WithEvents, so Handles clauses bind to the field rather than to one
    ''' control. Assigning another control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tsSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbInstaprint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbGridOutput As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbChange As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbInspect As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSepAddAllocation As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbPrintScreen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClearForm As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSaveandStay As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSaveandReturn As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsInfo As System.Windows.Forms.ToolStrip
    Friend WithEvents TeltanorLabel1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtPosition As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents cboSelectPosition As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel2 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtName As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel3 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtAbbr As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel4 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel5 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboJobCode As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel6 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboCategory As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtComment As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel8 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents dtpBoardApprDate As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents TeltanorLabel9 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents dtpAppClose As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents dtpPosStart As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents dtpAppOpen As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents TeltanorLabel13 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel10 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents dtpPosEnd As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents TeltanorLabel11 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel12 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TabAddresses As System.Windows.Forms.TabControl
    Friend WithEvents tabDesc As System.Windows.Forms.TabPage
    Friend WithEvents tabReq1 As System.Windows.Forms.TabPage
    Friend WithEvents tabAccounts As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TeltanorLabel14 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboStatus As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel15 As TELTANORSystem.GUI.Controls.TELTANORLabel

#End Region

#Region " FIELDS "
    'this is the masterfile that will be communicated with by this form
    Private _MasterFile As CMasterfile

    'object in charge of managing the statusstrip messages
    Private _SSManager As TELTANORStatusStripManager

    'enum that contains the mode in which the page is running
    Private _Mode As TELTANOREnumerations.DATA_FORM_MODE

    'row that tells what row is being processed when moving to an earlier screen
    Private _InitialRow As Integer

    'this is used to tell if the getrecord sub has been called
    Private _CalledGetRecord As Boolean

    'this tells if the this sub setup has been processed
    Private _MySetup As Boolean

    'mode  was being set to add and the no preload button was clicked
    Private _ModeAddNoPreload As Boolean

    'has the screen been changed since the record was last saved
    Private _Dirty As Boolean

    'title of the form
    Private _MyTitle As String
    ''' <summary>
    ''' Shared, not per window. A value set by one instance of this form is seen by every other open
    ''' instance and remains after all of them close.
    ''' </summary>
    Private Shared _IsProcessing As Boolean

    ''' <summary>
    ''' Shared, so every instance of this form uses the same proxy object, and it stays referenced
    ''' after each instance closes.
    ''' </summary>
    Private Shared _SearchSocket As TELTANORSocketProxy
#End Region


#Region " Shared Variables "

    'This is the variable that tells me whether the record
    'from the district table has been retrieved successfully
    Private _MyDistRecord As TELTANORSystem.Databases.GLDSYS.DISTRICT
    Private _MyDistrictFound As Boolean

    Private _PositionRecord As TELTANORSystem.Databases.PERPAY.D_PC_POSITION

    'Holds the position record for the supervisor level used by warn on different org
    Private _SupPositionRecord As TELTANORSystem.Databases.PERPAY.D_PC_POSITION


    'Holds the organization level used by warn on different org

    'holds the account records for the selected row.
    Private _AccountRecord() As TELTANORSystem.Databases.PERPAY.D_POSITION_ACCT


    'holds the position allocation record

    Private _PosAllocationRecord As TELTANORSystem.Databases.PERPAY.PC_POS_ALLOCATION
    ''' <summary>
    ''' Nothing until assigned, unlike an empty result. An array with no elements has Length 0, but
    ''' reading Length on this field while it is Nothing throws NullReferenceException.
    ''' </summary>
    Private _PosAllocationRecords() As TELTANORSystem.Databases.PERPAY.PC_POS_ALLOCATION


    'this holds the main dataset (or the main combined query which creates the relational dataset) between the data tables
    Private _MY_PC_POS_ALLOCATION_dataset As DataSet
    Private _PosAllocParentTable As DataTable 'holds the parent data table (the parent table in the relation)
    Private _MY_PC_POS_ALLOCATION_datarow As DataRow 'holds the parent data row (the parent row in the relation)
    Private _PosAllocChildTable As DataTable 'holds the Child data table (the child table in the relation)

    Private _lastPosAllocChildGrid As DataGridViewGridEditingControl
    ''' <summary>
    ''' Not WithEvents, so BindingSource events such as CurrentChanged need AddHandler. BSKids is
    ''' Nothing until it is sized or assigned, so code reading its Length or looping over it must
    ''' test for Nothing first.
    ''' </summary>
    Private BSParent As BindingSource
    Private BSKids() As BindingSource

    Private _PosAllocRelation As DataRelation

    ''' <summary>
    ''' Both start at DateTime.MinValue, so before assignment MaxDate is not later than any real
    ''' date. A test such as date &lt;= MaxDate fails for every real date until MaxDate is set.
    ''' </summary>
    Private MinDate As DateTime
    Private MaxDate As DateTime

    'holds the functions from the job code
    Private _JobFunctionRecords() As TELTANORSystem.Databases.PERPAY.JOB_FUNCTION


    'this indicates if the functions from the job codes were added to the functions list
    Private _AddToJobFunctions As Boolean


    'this is the update message that comes back from the server for the positon allocation record.
    Private _PosAllocationupdateMsg As String
    Private _SaveStarted As Boolean

    Private _PercentCol As New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxColumn2

    Private _FunctionsTabIsEnabled As Boolean

    Private _booPosAllocationRecordUpdated As Boolean

    Private _Approval_DataSet As DataSet
    Private _RequiredRecord As TELTANORSystem.Databases.PERPAY.D_PC_POS_REQ

    'this holds the account record for the selected row
    Private _intAccountRecord As Integer
#End Region

#Region "MODULE LEVEL VARIABLES"
    ''' <summary>
    ''' Shared, so there is one value for every instance of the form, kept after the form closes. A
    ''' second instance opened later starts with whatever an earlier one left here.
    ''' </summary>
    Private Shared _masterfilesReceived As Boolean

#Region "REQUIRED TAB VARIABLES"

    'These are the data tables that hold the information used in the combo boxes.
    Friend _TestInfoDataSet As New DataTable
    ''' <summary>
    ''' Six test tables in all, counting _TestInfoDataSet, the same count as cboTest1 to cboTest6.
    ''' If two combos were bound to one table under the form's BindingContext, they would share one
    ''' CurrencyManager, and choosing in one would move the other.
    ''' </summary>
    Friend _TestInfo2DataSet As New DataTable
    Friend _TestInfo3DataSet As New DataTable
    Friend _TestInfo4DataSet As New DataTable
    Friend _TestInfo5DataSet As New DataTable
    Friend _TestInfo6DataSet As New DataTable
    Friend _TestInfoColumnsAdded As Boolean

    Friend _JobCodeDataSet As New DataTable
    Friend _JobCodeColumnsAdded As Boolean

    Friend _XColDataSet As New DataTable
    Friend _XColColumnsAdded As Boolean

    'Job categories master code info
    Private Shared _JobCategories() As TELTANORSystem.Databases.PERPAY.M_JOB_CAT
    Private _JobCategoriesDataSet As New DataTable
    Private _JobCategoriesColumnsAdded As Boolean

    Private _StatusDataTable As New DataTable
    Private _StatusColumnsAdded As Boolean

    'Required information tables
    Private _RequiredDataSet As New DataTable
    Private _Required2DataSet As New DataTable
    Private _Required3DataSet As New DataTable
    Private _Required4DataSet As New DataTable
    Private _Required5DataSet As New DataTable
    Private _Required6DataSet As New DataTable
    Private _Required7DataSet As New DataTable
    Private _Required8DataSet As New DataTable
    Private _Required9DataSet As New DataTable
    Private _Required10DataSet As New DataTable
    Private _Required11DataSet As New DataTable
    Private _Required12DataSet As New DataTable
    Private _Required13DataSet As New DataTable
    Private _Required14DataSet As New DataTable
    Private _Required15DataSet As New DataTable
    Private _Required16DataSet As New DataTable
    Private _Required17DataSet As New DataTable
    Private _Required18DataSet As New DataTable
    Private _Required19DataSet As New DataTable
    Private _Required20DataSet As New DataTable
    Private _Required21DataSet As New DataTable
    Private _Required22DataSet As New DataTable
    Private _Required23DataSet As New DataTable
    Private _Required24DataSet As New DataTable
    ''' <summary>
    ''' One flag for all 24 Required tables, so it cannot record that only some of them have had
    ''' their columns added.
    ''' </summary>
    Private _RequiredColumnsAdded As Boolean

    Private _RolloverDataSet As New DataTable
    Private _RolloverColumnsAdded As Boolean

    Private _PosBenefitsDataSet As New DataTable
    Private _PosBenefitsColumnsAdded As Boolean

    Private _ProjectedOpenDataSet As New DataTable
    Private _ProjectedOpenColumnsAdded As Boolean

    Private _JobSharingDataSet As New DataTable
    Private _JobSharingColumnsAdded As Boolean

    Private _LocationDataSet As New DataTable
    Private _LocationColumnsAdded As Boolean

    Private _WorkCalendarDataSet As New DataTable
    Private _WorkCalendarColumnsAdded As Boolean

    Private _PositionDataSet As New DataTable
    Private _PositionColumnsAdded As Boolean

    Private _CalcFlagDataSet As New DataTable
    Private _CalcFlagColumnsAdded As Boolean

    Private _ContractTypeDataSet As New DataTable
    Private _ContractTypeColumnsAdded As Boolean
    ''' <summary>
    ''' Shared, unlike _ContractTypeDataSet beside it. One value serves every open instance of this
    ''' form and lives until the application domain unloads, while each instance gets its own table.
    ''' So a new instance can start with this already True.
    ''' </summary>
    Private Shared _requestedContractType As Boolean

    Private _ExperienceDataSet As New DataTable
    'The 3 experience tables will hold the data for the experience combos
    Private _Experience1DataSet As New DataTable
    Private _Experience2DataSet As New DataTable
    Private _Experience3DataSet As New DataTable
    Private _ExperienceColumnsAdded As Boolean

    Private _SeniorityDataSet As New DataTable
    Private _SeniorityColumnsAdded As Boolean
    ''' <summary>
    ''' Shared like _requestedContractType. One value for all instances, kept after each form
    ''' closes, while _SeniorityDataSet belongs to each instance.
    ''' </summary>
    Private Shared _requestedSeniority As Boolean

    ''' <summary>
    ''' Three credential tables, the same count as cboCredentials1 to cboCredentials3.
    ''' </summary>
    Private _CredentialsDataSet As New DataTable
    Private _Credentials2DataSet As New DataTable
    Private _Credentials3DataSet As New DataTable
    Private _CredentialsColumnsAdded As Boolean
    ''' <summary>
    ''' Shared across all instances and outlives each form. The three credential tables above are
    ''' per instance.
    ''' </summary>
    Private Shared _requestedCredentials As Boolean

    ''' <summary>
    ''' Three degree tables, the same count as cboEdDegree1 to cboEdDegree3.
    ''' </summary>
    Private _DegreeDataSet As New DataTable
    Private _Degree2DataSet As New DataTable
    Private _Degree3DataSet As New DataTable
    Private _DegreeColumnsAdded As Boolean
    ''' <summary>
    ''' Shared across all instances and outlives each form. The three degree tables above are per
    ''' instance.
    ''' </summary>
    Private Shared _requestedDegree As Boolean

    ''' <summary>
    ''' Three program tables, the same count as cboEdProgram1 to cboEdProgram3.
    ''' </summary>
    Private _ProgramDataSet As New DataTable
    Private _Program2DataSet As New DataTable
    Private _Program3DataSet As New DataTable
    Private _ProgramColumnsAdded As Boolean
    ''' <summary>
    ''' Shared across all instances and outlives each form. The three program tables above are per
    ''' instance.
    ''' </summary>
    Private Shared _requestedProgram As Boolean

    ''' <summary>
    ''' Six subject tables, the same count as cboSubject1 to cboSubject6, with one
    ''' _SubjectColumnsAdded flag for all six.
    ''' </summary>
    Private _SubjectDataSet As New DataTable
    Private _Subject2DataSet As New DataTable
    Private _Subject3DataSet As New DataTable
    Private _Subject4DataSet As New DataTable
    Private _Subject5DataSet As New DataTable
    Private _Subject6DataSet As New DataTable
    Private _SubjectColumnsAdded As Boolean
    ''' <summary>
    ''' Shared across all instances and outlives each form. The six subject tables above are per
    ''' instance.
    ''' </summary>
    Private Shared _requestedSubject As Boolean

    ''' <summary>
    ''' Three skills tables, the same count as cboSkills1 to cboSkills3.
    ''' </summary>
    Private _SkillsDataSet As New DataTable
    Private _Skills2DataSet As New DataTable
    Private _Skills3DataSet As New DataTable
    Private _SkillsColumnsAdded As Boolean
    ''' <summary>
    ''' Shared across all instances and outlives each form. The three skills tables above are per
    ''' instance.
    ''' </summary>
    Private Shared _requestedSkills As Boolean

    Private _SalaryRangeDataSet As New DataTable
    Private _SalaryRangeColumnsAdded As Boolean

    ''' <summary>
    ''' Five bonus code tables, the same count as cboBonus1 to cboBonus5, with one
    ''' _BonusCodeColumnsAdded flag for all five.
    ''' </summary>
    Private _BonusCodeDataSet As New DataTable
    Private _BonusCode2DataSet As New DataTable
    Private _BonusCode3DataSet As New DataTable
    Private _BonusCode4DataSet As New DataTable
    Private _BonusCode5DataSet As New DataTable
    Private _BonusCodeColumnsAdded As Boolean

    'The following table is being used to hold the information for the fiscal year master code
    Private _FiscalYearDataSet As New DataTable
    Private _FiscalYearColumnsAdded As Boolean

    'this is the table that holds information for the rate type combo in the position allocation child window
    Private _dtRateType As New DataTable

    ''' <summary>
    ''' Not WithEvents. Handlers on these two controls need AddHandler and are not bound by any
    ''' Handles clause.
    ''' </summary>
    Private internalAcctControl As New TELTANORAccountClass
    Private internalMoneyControl As New TELTANORMoneyTextBoxControl


    ''' <summary>
    ''' These five columns are not WithEvents either, nor are _PercentCol and _ApprovCol. Any
    ''' handler on them needs AddHandler, and RemoveHandler when the column object is replaced.
    ''' </summary>
    Private _AcctCol As New TELTANORSystem.GUI.Controls.TELTANORAccountClassColumn
    Private _LookupCol As New DataGridViewButtonColumn
    Private _StartCol As New TELTANORDateTimePicker2Column
    Private _EndCol As New TELTANORDateTimePicker2Column
    Private _XCol As New DataGridViewComboBoxColumn
#End Region

    ''' <summary>
    ''' Nothing until assigned. Test for Nothing before reading Length or indexing.
    ''' </summary>
    Private _PCRangeDefs() As TELTANORSystem.Databases.PERPAY.D_PC_RANGE_DEF

    'this boolean holds the load of the combo boxes until the child windows results have been processed.
    Private _holdToLoadCombo As Boolean

    'holds whether the background worker process is still loading data from the server
    Private _backgroundworkerprocessing As Boolean

    'hold the user security information that is used to set whether or not a user can add a record on this form.
    Private _USERSEC_PP0022 As UserSecurityManager.USERSEC_PP0022
    Private _USERSEC_POSOLAP As UserSecurityManager.USERSEC_POSOLAP
#End Region

    Private _booRecordDeleted As Boolean
    Private _booRecordUpdated As Boolean
    Private _op_factor_hours As Boolean
    Private _booPositionRecordUpdated As Boolean
    Private _booAccountRecordUpdated As Boolean
    Private _booValidatedSuccessful As Boolean
    ''' <summary>
    ''' This one is a String, not a Boolean. It starts as Nothing, so checks must test for Nothing
    ''' or empty text.
    ''' </summary>
    Private _booValidateError As String
    Private _booDisplayedGridError As Boolean
    Private AutoPositionNumber As String
    Private _UseOdometer As Boolean
    Private _OverrideOdometer As Boolean
    Private _booDuplicatePosition As Boolean
    Private _CurrentKey As String
    ''' <summary>
    ''' This starts at DateTime.MinValue. As a value type it is never Nothing, so an unset value
    ''' shows up only as that minimum date.
    ''' </summary>
    Private holdDate As DateTime
    ''' <summary>
    ''' These are plain Private fields, not WithEvents, so no Handles clause can reach these five
    ''' text boxes. Handlers must be attached with AddHandler. Remove them with RemoveHandler before
    ''' the field points to another box, or the old box stays wired and referenced.
    ''' </summary>
    Private dtpBoardApprMaskedTB As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Private dtpPosStartMaskedTB As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Private dtpPosEndMaskedTB As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Private dtpAppOpenMaskedTB As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Private dtpAppCloseMaskedTB As TELTANORSystem.GUI.Controls.TELTANORTextBox
    ''' <summary>
    ''' Nothing until assigned, like mcdColumnData and mstrGridData below. Test for Nothing before
    ''' looping over any of the three.
    ''' </summary>
    Private _EmployeeList() As EmployeeList
    Private mcdColumnData() As modGlobal.ColumnData
    Private mstrGridData() As String
    Private _ReloadAfterUpdate As Boolean
    Private _GettingSupPosition As Boolean
    Private _FormIsLoading As Boolean
    Private _LoadingGrdMain As Boolean
    Private _ClearingScreen As Boolean
    Private _LoadingScreen As Boolean
    Private _LoadingPositionData As Boolean
    Private _LoadingSiblings As Boolean
    Private _LoadingGrdBenefits As Boolean
    Private _CommittingCboJobCode As Boolean
    Private _TabKeyIsDown As Boolean
    Private _ApprovCol As New DataGridViewComboBoxColumn
    Private GettingMyOwnSiblings As Boolean

    ''' <summary>
    ''' A Private Const, fixed at compile time and visible only in this class. Any comparison
    ''' against it has to match this exact text, asterisks included.
    ''' </summary>
    Private Const _IV As String = "**Invalid value**"

    'account grid columns
    Private Const CLineNum As Integer = 0
    Private Const CPercent As Integer = 1
    Private Const CFTE As Integer = 2
    ''' <summary>
    ''' The lookup column sits at 3, before the account column at 4. Swapping those two columns in
    ''' the grid needs both values swapped here.
    ''' </summary>
    Private Const CAccountLookup As Integer = 3
    Private Const CAccount As Integer = 4
    Private Const CStart As Integer = 5
    Private Const CEnd As Integer = 6
    Private Const CXColumn As Integer = 7

    'approval grid columns
    Private Const CLine As Integer = 0
    Private Const CApprove As Integer = 1
    Private Const CName As Integer = 2
    Private Const CAuditID As Integer = 3
    Private Const CAuditDate As Integer = 4

    Private _dummyPositionRecord As TELTANORSystem.Databases.PERPAY.D_PC_POSITION
    Private _dummyRequiredRecord As TELTANORSystem.Databases.PERPAY.D_PC_POS_REQ
    Private _FYDroppedDown As Boolean

End Class
