' Drives the pay schedule master-file form from load to close. On Load it fetches deduction codes
' from the server into _VolDedDataTable and binds three combo boxes to views over them. It then
' defines the payroll grid columns bound to _PayScheduleGridDT, restores saved settings and status
' strips, and either preloads from the row selected in the main form's master-file grid or clears
' the grid for a fresh add. The Dirty flag, echoed as "*" in the status strip, controls the
' abandon-changes prompt on close. Mode must be set before the form loads, since both the Dirty
' setter and the Load branch read it.
#Region " Imports Statements "

Imports TELTANORSystem.Databases.PERPAY.PERPAYIO
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.TELTANORNetBase.DateTimeFn
Imports TELTANORSystem.TELTANORNetBase.SaveCustomSettings
Imports TELTANORSystem.TELTANORNetBase

#End Region

Partial Public Class frmPSMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Declared WithEvents so the import form's events can be handled in this class with Handles
    ''' clauses.
    ''' </summary>
    Private WithEvents _importform As frmPSImport

    ''' <summary>
    ''' In VIEW_MODE any assigned value is stored as False, so a view-only form never prompts on
    ''' close. The DirtyPanel update is skipped when _SSManager or the panel is absent. Any
    ''' exception raised while updating is caught, so setting Dirty never throws to the caller.
    ''' </summary>
    Public Property Dirty() As Boolean
        Get
            Return Me._Dirty
        End Get
        Set(ByVal Value As Boolean)
            Try
                ' The value is overridden before it is stored, so the status panel also shows
                ' blank in view mode.
                If Me.Mode = DATA_FORM_MODE.VIEW_MODE Then Value = False
                Me._Dirty = Value
                If Not _SSManager Is Nothing Then
                    If Not _SSManager.UpperStatusStrip.Items("DirtyPanel") Is Nothing Then
                        If Me._Dirty Then
                            _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                        Else
                            _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                        End If
                    End If
                End If
            Catch ex As Exception

            End Try
        End Set
    End Property

    ''' <summary>
    ''' Used as the caption of the close prompt; the MasterFile setter assigns it.
    ''' </summary>
    Public Property Title() As String
        Get
            Return Me._MyTitle
        End Get
        Set(ByVal Value As String)
            Me._MyTitle = Value
        End Set
    End Property

    ''' <summary>
    ''' When this is True and Mode is ADD_MODE, Load skips reading the main form's selected row and
    ''' starts with an empty grid.
    ''' </summary>
    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return Me._ModeAddNoPreload
        End Get
        Set(ByVal Value As Boolean)
            Me._ModeAddNoPreload = Value
        End Set
    End Property

    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return Me._InitialRow
        End Get
        Set(ByVal Value As Integer)
            Me._InitialRow = Value
        End Set
    End Property

#End Region

#Region " Private Properties "

    ''' <summary>
    ''' The setter also builds Title as trimmed "Description (SecurityID)". For example, Description
    ''' "Pay  " and SecurityID "PS1 " give "Pay (PS1)". Title is left unchanged when SecurityID is
    ''' Nothing. The assigned value itself must not be Nothing, because its SecurityID is read.
    ''' </summary>
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return Me._MasterFile
        End Get
        Set(ByVal Value As CMasterfile)
            Me._MasterFile = Value
            If Not Value.SecurityID Is Nothing Then
                Me.Title = Trim(Value.Description) & " (" & Trim(Value.SecurityID) & ")"
            End If
        End Set
    End Property

    ''' <summary>
    ''' Plain storage, but the Dirty setter, FormClosing and Load all branch on it.
    ''' </summary>
    Friend Property Mode() As DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return Me._Mode
        End Get
        Set(ByVal Value As DATA_FORM_MODE)
            Me._Mode = Value
        End Set
    End Property

#End Region

#Region " Class Level Declarations "

    Private _FormLoading As Boolean = False
    Private _DDLoading As Boolean = False
    Private _ModeAddNoPreload As Boolean = False
    ''' <summary>
    ''' Array bound 5 gives six elements, indices 0 through 5.
    ''' </summary>
    Private _PaySchedule(5) As M_PAY_SCHEDULE
    Private _LastVerifyError As String = ""
    ''' <summary>
    ''' The DataSource of qgrdPayrolls, assigned in BuildGrid and emptied by LoadBlankGrid.
    ''' </summary>
    Private _PayScheduleGridDT As New System.Data.DataTable("_PayScheduleGrid")

    ''' <summary>
    ''' Supplies the choices of the grid's Deferred combo column.
    ''' </summary>
    Private _DeferredDT As New System.Data.DataTable("_DeferredDT")
    Private _CycleDT As New System.Data.DataTable("_CycleDT")

    Private _CurrentFormat As String = ""

    Private _boofromDelete As Boolean = False

    Private _booDeferredEntered As Boolean = False

#End Region

#Region " Methods "

    Public Sub New()
        Me.InitializeComponent()
    End Sub

    ''' <summary>
    ''' The prompt appears only when the form is Dirty and in EDIT_MODE or ADD_MODE; answering No
    ''' cancels the close. SaveSettings runs in every case, even when the close is cancelled.
    ''' </summary>
    Private Sub frmPSMF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.Dirty Then
            If Me.Mode = DATA_FORM_MODE.EDIT_MODE Or Me.Mode = DATA_FORM_MODE.ADD_MODE Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, Me._MyTitle) = MsgBoxResult.No Then
                        e.Cancel = True
                    End If
                End If
            End If
        End If
        Me.SaveSettings()
    End Sub

    ''' <summary>
    ''' Column 1 of the main form's current row must be readable unless both ADD_MODE and
    ''' ModeAddNoPreload hold. The grid is built and bound before LoadBlankGrid clears its table.
    ''' </summary>
    Private Sub frmPSMF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Mid is 1-based, so this tests the third character of the PAYCTL security buffer. Any
        ' value other than "R" hides GroupBox1.
        If Mid(UserSecurityManager.USERSEC_PAYCTL.Buffer, 3, 1) <> "R" Then
            GroupBox1.Visible = False
        End If
        Me.BuildDT()
        Me.LoadMasterFiles()
        Me.BuildGrid()
        Me.LoadSettings()

        Me.SetUpStatusStrips()
        Me.SetupIcons()
        ' Preloading is skipped only for ADD_MODE with ModeAddNoPreload set. EDIT_MODE, VIEW_MODE
        ' and a plain add all read the main grid's selected row as a string and pass it to
        ' SetDropDowns.
        If Not (Me.Mode = DATA_FORM_MODE.ADD_MODE And Me.ModeAddNoPreload) Then
            Dim _str As String
            _str = CStr(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow))
            Me.SetDropDowns(_str)
        Else
            Me.LoadBlankGrid()
        End If
        Me.EnableDisableFields()
    End Sub

    ''' <summary>
    ''' The schema is created only on the first call, when the table has no columns, with Value as
    ''' its sole primary key. Rows are always cleared, and a blank row is added first so the combos
    ''' can show no selection. Always returns "".
    ''' </summary>
    Private Function LoadMasterFiles() As String
        Dim _Row As System.Data.DataRow
        If _VolDedDataTable.Columns.Count = 0 Then
            Dim _Value As New DataColumn("Value")
            Dim _Description As New DataColumn("Description")
            Dim _DescriptionCode As New DataColumn("DescriptionCode")
            Dim _CodeDescription As New DataColumn("CodeDescription")
            Dim _MyKey(1) As DataColumn
            _VolDedDataTable.Columns.Add(_Value)
            _VolDedDataTable.Columns.Add(_Description)
            _VolDedDataTable.Columns.Add(_DescriptionCode)
            _VolDedDataTable.Columns.Add(_CodeDescription)
            _MyKey(0) = _Value
            _VolDedDataTable.PrimaryKey = _MyKey
        End If
        _VolDedDataTable.Rows.Clear()
        _Row = _VolDedDataTable.NewRow
        _Row("Value") = ""
        _Row("Description") = ""
        _Row("CodeDescription") = ""
        _Row("DescriptionCode") = ""
        _VolDedDataTable.Rows.Add(_Row)
        Dim Str() As String
        ' Each returned string is a fixed-width record, and only records starting with "D" become
        ' rows.
        Str = GlobalServerCalls.CallForMasterFileData("VD  ", TELTANORClass.UserDiNo, "", "", "", "", "", True)
        Dim n As Integer
        For n = 0 To UBound(Str)
            ' Characters 2–5 give the code and 6–35 the trimmed description. For example,
            ' "DAB12Union dues" padded to width yields Value "AB12", CodeDescription "AB12 - Union
            ' dues" and DescriptionCode "Union dues (AB12)". A repeated code breaks the primary
            ' key, so Rows.Add throws.
            If Mid(Str(n), 1, 1) = "D" Then
                _Row = _VolDedDataTable.NewRow
                _Row("Value") = Mid(Str(n), 2, 4)
                _Row("Description") = Trim(Mid(Str(n), 6, 30))
                _Row("CodeDescription") = Mid(Str(n), 2, 4) & " - " & Trim(Mid(Str(n), 6, 30))
                _Row("DescriptionCode") = Trim(Mid(Str(n), 6, 30)) & " (" & Mid(Str(n), 2, 4) & ")"
                _VolDedDataTable.Rows.Add(_Row)
            End If
        Next

        ' Each combo gets its own DataView over the shared table, so the two keep separate current
        ' positions. Sorting by CodeDescription puts the blank row first.
        qcmbDefPay.DataSource = New System.Data.DataView(_VolDedDataTable, "", "CodeDescription asc", System.Data.DataViewRowState.CurrentRows)
        qcmbDefPay.ValueMember = "Value"
        qcmbDefPay.DisplayMember = "CodeDescription"
        qcmbPayback.DataSource = New System.Data.DataView(_VolDedDataTable, "", "CodeDescription asc", System.Data.DataViewRowState.CurrentRows)
        qcmbPayback.ValueMember = "Value"
        qcmbPayback.DisplayMember = "CodeDescription"
        ' Runs before qcmbExpectedPayPeriod is bound to a view over _ExpectedPayPeriodsDataTable.
        GlobalServerCalls.GetExpectedPayPeriodsCodesRecords(EntryPoint._MySocketProxy)
        qcmbExpectedPayPeriod.DataSource = New System.Data.DataView(_ExpectedPayPeriodsDataTable, "", "CodeDescription asc", System.Data.DataViewRowState.CurrentRows)
        qcmbExpectedPayPeriod.ValueMember = "Value"
        qcmbExpectedPayPeriod.DisplayMember = "CodeDescription"
        Return ""
    End Function

    ''' <summary>
    ''' Clearing the columns and disabling auto-generation leaves exactly the nine columns added
    ''' below. Each column is indexed by its _GRD_ constant right after Add, so those constants must
    ''' equal the order of the Add calls.
    ''' </summary>
    Private Function BuildGrid() As String

        With qgrdPayrolls
            .Columns.Clear()
            .AutoGenerateColumns = False

            ' Money cells show four decimals, a dollar sign and commas, stay blank when empty and
            ' reject negatives.
            .GlobalMoneyTextBox.DisplayZeroWhenEmpty = False
            .GlobalMoneyTextBox.DisplayDollarSign = True
            .GlobalMoneyTextBox.DisplayCommas = True
            .GlobalMoneyTextBox.MoneyPrecision = 4
            .GlobalMoneyTextBox.GridReturnUnformatted = False
            .GlobalMoneyTextBox.UnformattedLength = 15
            .GlobalMoneyTextBox.AllowNegativeNumbers = False


            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_PAYROLL).Name = _GRD_PAYROLL_NAME
            .Columns(_GRD_PAYROLL).HeaderText = _GRD_PAYROLL_NAME
            .Columns(_GRD_PAYROLL).ReadOnly = False
            .Columns(_GRD_PAYROLL).Visible = True
            .Columns(_GRD_PAYROLL).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_PAYROLL).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_PAYROLL).Width = 50

            ' Cells store a Value from _DeferredDT and display its Description.
            Dim ColCombo As New System.Windows.Forms.DataGridViewComboBoxColumn
            ColCombo.DataSource = _DeferredDT
            ColCombo.DisplayMember = "Description"
            ColCombo.ValueMember = "Value"
            .Columns.Add(ColCombo)

            .Columns(_GRD_DEFERRED).Name = _GRD_DEFERRED_NAME
            .Columns(_GRD_DEFERRED).HeaderText = _GRD_DEFERRED_NAME
            .Columns(_GRD_DEFERRED).ReadOnly = False
            .Columns(_GRD_DEFERRED).Visible = True
            .Columns(_GRD_DEFERRED).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_DEFERRED).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_DEFERRED).Width = 150
            .Columns(_GRD_DEFERRED).DefaultCellStyle.Font = New Font("Courier New", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

            .Columns.Add(New TELTANORDateTimePicker2Column)
            .Columns(_GRD_START).Name = _GRD_START_NAME
            .Columns(_GRD_START).HeaderText = _GRD_START_NAME
            .Columns(_GRD_START).Width = 87
            .Columns(_GRD_START).ReadOnly = False
            .Columns(_GRD_START).Visible = True

            .Columns.Add(New TELTANORDateTimePicker2Column)
            .Columns(_GRD_END).Name = _GRD_END_NAME
            .Columns(_GRD_END).HeaderText = _GRD_END_NAME
            .Columns(_GRD_END).Width = 87
            .Columns(_GRD_END).ReadOnly = False
            .Columns(_GRD_END).Visible = True

            .Columns.Add(New TELTANORDateTimePicker2Column)
            .Columns(_GRD_PAID).Name = _GRD_PAID_NAME
            .Columns(_GRD_PAID).HeaderText = _GRD_PAID_NAME
            .Columns(_GRD_PAID).Width = 87
            .Columns(_GRD_PAID).ReadOnly = False
            .Columns(_GRD_PAID).Visible = True

            .Columns.Add(New TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_DAYS).Name = _GRD_DAYS_NAME
            .Columns(_GRD_DAYS).HeaderText = _GRD_DAYS_NAME
            .Columns(_GRD_DAYS).ReadOnly = False
            .Columns(_GRD_DAYS).Visible = True
            .Columns(_GRD_DAYS).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_DAYS).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_DAYS).Width = 50

            .Columns.Add(New TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_HOURS).Name = _GRD_HOURS_NAME
            .Columns(_GRD_HOURS).HeaderText = _GRD_HOURS_NAME
            .Columns(_GRD_HOURS).ReadOnly = False
            .Columns(_GRD_HOURS).Visible = True
            .Columns(_GRD_HOURS).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_HOURS).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_HOURS).Width = 50

            .Columns.Add(New TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_WEEKS).Name = _GRD_WEEKS_NAME
            .Columns(_GRD_WEEKS).HeaderText = _GRD_WEEKS_NAME
            .Columns(_GRD_WEEKS).ReadOnly = False
            .Columns(_GRD_WEEKS).Visible = True
            .Columns(_GRD_WEEKS).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_WEEKS).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_WEEKS).Width = 50

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_LOCAL_USE).Name = _GRD_LOCAL_USE_NAME
            .Columns(_GRD_LOCAL_USE).HeaderText = "Local Use"
            .Columns(_GRD_LOCAL_USE).ReadOnly = False
            .Columns(_GRD_LOCAL_USE).Visible = True
            .Columns(_GRD_LOCAL_USE).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_LOCAL_USE).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_LOCAL_USE).Width = 50

            ' DataSource is assigned after all columns exist, and each DataPropertyName then maps
            ' a column to the table column of the same name. A name that is not in
            ' _PayScheduleGridDT leaves that grid column unbound.
            .DataSource = _PayScheduleGridDT

            .Columns(_GRD_PAYROLL_NAME).DataPropertyName = _GRD_PAYROLL_NAME
            .Columns(_GRD_DEFERRED_NAME).DataPropertyName = _GRD_DEFERRED_NAME
            .Columns(_GRD_START_NAME).DataPropertyName = _GRD_START_NAME
            .Columns(_GRD_END_NAME).DataPropertyName = _GRD_END_NAME
            .Columns(_GRD_PAID_NAME).DataPropertyName = _GRD_PAID_NAME
            .Columns(_GRD_HOURS_NAME).DataPropertyName = _GRD_HOURS_NAME
            .Columns(_GRD_DAYS_NAME).DataPropertyName = _GRD_DAYS_NAME
            .Columns(_GRD_WEEKS_NAME).DataPropertyName = _GRD_WEEKS_NAME
            .Columns(_GRD_LOCAL_USE_NAME).DataPropertyName = _GRD_LOCAL_USE_NAME

            ' Restores the saved layout under the key "qgrdPaySchedulePayrolls", after every
            ' column has been defined.
            LoadGridSettings(qgrdPayrolls, True, True, False, "qgrdPaySchedulePayrolls")
        End With
        Return ""
    End Function

    ''' <summary>
    ''' Any error from Clear is ignored. AcceptChanges still runs, so the emptied table carries no
    ''' pending row states.
    ''' </summary>
    Private Sub LoadBlankGrid()
        Try
            _PayScheduleGridDT.Rows.Clear()
        Catch ex As Exception
        End Try
        _PayScheduleGridDT.AcceptChanges()
    End Sub

#End Region

End Class
