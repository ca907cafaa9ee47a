' Shows what each district retirement option flag means for employee and employer contributions. A
' fixed reference grid lists the flags Blank, P, B and X against the profile option codes. A
' second grid lists one row per district and describes that district's PERS and STRS options under
' the profile option picked in qcmbStatDedOption. On load, BuildDT creates the table columns and
' the combo's data, LoadDistrictDT fills _StatDedDistCodes, and BuildGrid binds both grids before
' filling the district descriptions through UpdateDistGrid. Each combo change calls UpdateDistGrid
' again, which turns the hidden raw option letters into text with GetProfileDesc. On close, the
' layout of both grids and the form is saved.
Imports TELTANORSystem.Databases
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GUI.Controls

Partial Public Class frmSPDesc

    Private _MyTitle As String
    ''' <summary>
    ''' Shared by every instance of the form; HandleTimeout is the only code here that touches it,
    ''' and it sets it to False.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSocketProxy
    ''' <summary>
    ''' Reference table bound to qgrdStatDedDesc. BuildDT rebuilds its four fixed rows, one per
    ''' district flag (Blank, P, B, X).
    ''' </summary>
    Private _StatDedDescGrid As New DataTable("_StatDedDescGrid")
    ''' <summary>
    ''' Data source for qcmbStatDedOption: a blank entry followed by "01" to "04". Value and
    ''' Description hold the same text.
    ''' </summary>
    Private _StatDedProfileOption As New DataTable("_StatDedProfileOption")
    Private _CurrentFormat As String = ""
    Private _boofromDelete As Boolean = False
    Friend WithEvents _XDSCB As New MyXDSCallBack

#Region "Column declaration for  Grid"

    'Grid columns
    Private Const _GRD_DIST_RET_OPTION As Integer = 0
    ''' <summary>
    ''' Each index must equal the order in which BuildGrid adds the columns, because every block
    ''' calls Columns.Add and then addresses the new column by this constant. The constant named 11
    ''' sits at position 5; its name is the option code, and its value is the column position.
    ''' </summary>
    Private Const _GRD_OPTION_CODE_1 As Integer = 1
    Private Const _GRD_OPTION_CODE_2 As Integer = 2
    Private Const _GRD_OPTION_CODE_3 As Integer = 3
    Private Const _GRD_OPTION_CODE_4 As Integer = 4
    Private Const _GRD_OPTION_CODE_11 As Integer = 5
    Private Const _GRD_OPTION_CODE_OTHER As Integer = 6


    'Grid Names
    Private Const _GRD_DIST_RET_OPTION_NAME As String = "OptionFlag"
    ''' <summary>
    ''' Each name is used three ways: as the DataTable column in BuildDT, as the grid column Name,
    ''' and as its DataPropertyName in BuildGrid. A rename has to keep all three in step, or binding
    ''' leaves the column empty.
    ''' </summary>
    Private Const _GRD_OPTION_CODE_1_NAME As String = "OptionCode1"
    Private Const _GRD_OPTION_CODE_2_NAME As String = "OptionCode2"
    Private Const _GRD_OPTION_CODE_3_NAME As String = "OptionCode3"
    Private Const _GRD_OPTION_CODE_4_NAME As String = "OptionCode4"
    Private Const _GRD_OPTION_CODE_11_NAME As String = "OptionCode11"
    Private Const _GRD_OPTION_CODE_OTHER_NAME As String = "OptionCodeOther"

    'Grid columns for District Ret Setting
    Private Const _GRD_DIST_DIST_RET_OPTION As Integer = 0
    ''' <summary>
    ''' Positions 1 to 4 are the visible description columns that UpdateDistGrid computes. Positions
    ''' 5 to 8 are hidden columns that hold the raw option letters those descriptions are derived
    ''' from. UpdateDistGrid reads and writes both groups by these indexes.
    ''' </summary>
    Private Const _GRD_DIST_OPTION_CODE_1 As Integer = 1
    Private Const _GRD_DIST_OPTION_CODE_2 As Integer = 2
    Private Const _GRD_DIST_OPTION_CODE_3 As Integer = 3
    Private Const _GRD_DIST_OPTION_CODE_4 As Integer = 4
    Private Const _GRD_DIST_HOLD_OPTION_CODE_1 As Integer = 5
    Private Const _GRD_DIST_HOLD_OPTION_CODE_2 As Integer = 6
    Private Const _GRD_DIST_HOLD_OPTION_CODE_3 As Integer = 7
    Private Const _GRD_DIST_HOLD_OPTION_CODE_4 As Integer = 8

    'Grid columns for District Ret Setting
    Private Const _GRD_DIST_DIST_RET_OPTION_NAME As String = "District"
    ''' <summary>
    ''' BuildGrid gives no DataPropertyName to the four description columns. Their cell values
    ''' therefore live only in the grid, and UpdateDistGrid writes them straight into the cells.
    ''' </summary>
    Private Const _GRD_DIST_OPTION_CODE_1_NAME As String = "PPDistPERS"
    Private Const _GRD_DIST_OPTION_CODE_2_NAME As String = "PPDistSTRS"
    Private Const _GRD_DIST_OPTION_CODE_3_NAME As String = "RetDistPERS"
    Private Const _GRD_DIST_OPTION_CODE_4_NAME As String = "RetDistSTRS"
    ''' <summary>
    ''' Hold columns 1 and 2 take the district's PERPAY PersOption and StrsOption. Hold columns 3
    ''' and 4 take the MRD options from the RCA district record, when one is found.
    ''' </summary>
    Private Const _GRD_DIST_HOLD_OPTION_CODE_1_NAME As String = "HoldPPDistPERS"
    Private Const _GRD_DIST_HOLD_OPTION_CODE_2_NAME As String = "HoldPPDistSTRS"
    Private Const _GRD_DIST_HOLD_OPTION_CODE_3_NAME As String = "HoldRetDistPERS"
    Private Const _GRD_DIST_HOLD_OPTION_CODE_4_NAME As String = "HoldRetDistSTRS"
#End Region

    Public Property Title() As String
        Get
            Return _MyTitle
        End Get
        Set(value As String)
            _MyTitle = value
        End Set
    End Property

#Region "Form Functions"
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Saves the grid and form layout on every close. SaveSettings swallows its own errors, so
    ''' saving can never stop the form from closing.
    ''' </summary>
    Private Sub frmSPDesc_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveSettings()
    End Sub

    ''' <summary>
    ''' The order matters. BuildDT must create the columns before LoadDistrictDT adds rows. Both
    ''' tables must be filled before BuildGrid binds them, and BuildGrid's UpdateDistGrid call
    ''' relies on the combo selection that BuildDT sets. The wait window gets this form as its
    ''' owner.
    ''' </summary>
    Private Sub frmSPDesc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        frmWait.WaitMessage = "Loading window. Please wait.."
        frmWait.Show(Me)
        BuildDT()
        LoadDistrictDT()
        BuildGrid()
        LoadSettings()
        SetupIcons()
        ' Closing the wait window is wrapped in Try, so a failure there cannot break the load.
        Try
            frmWait.Close()
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Menu Strip"
    ''' <summary>
    ''' Clears _StatDedDistCodes and adds one row per entry in _DistrictsDictionary. Each row holds
    ''' the district label and the raw option letters in the hidden hold columns. It always returns
    ''' an empty string.
    ''' </summary>
    Private Function LoadDistrictDT() As String
        Dim _district As New PERPAY.DISTRICT
        Dim _dr As DataRow
        ' Refers to the same DataTable object and does not copy it, so rows added here appear in
        ' the table bound to qgrdDistrictSettings. Setting the local to Nothing at the end drops
        ' only this reference.
        Dim _getdatatable = _StatDedDistCodes
        _getdatatable.Rows.Clear()
        For Each _MFRetriever As IMasterfileRetriever In _DistrictsDictionary.Values
            ' This conversion sits outside any Try, so every dictionary value must be a
            ' PERPAY.DISTRICT or the whole load throws.
            _district = _MFRetriever
            _dr = _getdatatable.NewRow
            ' Builds the label from the number and the trimmed name, for example No 12 with Name
            ' "NORTH   " gives "12 - NORTH".
            _dr(_GRD_DIST_DIST_RET_OPTION_NAME) = _district.No & " - " & Trim(_district.Name)
            _dr(_GRD_DIST_HOLD_OPTION_CODE_1_NAME) = _district.PersOption
            _dr(_GRD_DIST_HOLD_OPTION_CODE_2_NAME) = _district.StrsOption

            'Try to effectively get the RCA_MRD_DIST but this column exist only if users started to utilize RCA for new retirement.
            Try
                ' Asks for the RTDI master file record keyed by this district's number, scoped to
                ' the user's district and fiscal year.
                Dim _CallRecord As New GlobalServerCalls.RecordCall
                Dim _rca_dist As New RETSYS.M_RCA_DISTRICT
                With _CallRecord
                    .District = UserDiNo
                    .FY = UserYear
                    .MFKey = _district.No
                    .MFID = "RTDI"
                    .RC_AdditionalData = ""
                End With
                ' Only the "03" result is taken as success. With any other code, _rca_dist stays
                ' as the freshly constructed object.
                Select Case GlobalServerCalls.CallForMasterfileRecord(_CallRecord, GlobalServerCalls.MFOption.MF_OPTION_GET, True, 0, 0)
                    Case "03" 'Done
                        Try
                            _rca_dist = New RETSYS.M_RCA_DISTRICT()
                            ' Parses only the first GetSize characters of the last returned
                            ' record, using the server data type. A parse error is swallowed, and
                            ' _rca_dist then keeps its earlier value.
                            _rca_dist = _rca_dist.FromString(GlobalServerCalls._LastMFRecord.Substring(0, RETSYS.M_RCA_DISTRICT.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)
                        Catch ex As Exception

                        End Try
                End Select

                ' The RCA hold columns are filled only when MrdDiNo is set. Otherwise they stay
                ' DBNull, which UpdateDistGrid turns into an empty string through ToString, and
                ' GetProfileDesc then takes its outer Case Else.
                If Not IsNothing(_rca_dist.MrdDiNo) Then
                    _dr(_GRD_DIST_HOLD_OPTION_CODE_3_NAME) = _rca_dist.MrdPersOption
                    _dr(_GRD_DIST_HOLD_OPTION_CODE_4_NAME) = _rca_dist.MrdStrsOption
                End If

            Catch ex As Exception

            End Try
            ' The row is added whether or not the RCA lookup succeeded, because any failure in
            ' that block is caught above. Every district therefore appears, with at least its
            ' PERPAY options.
            _getdatatable.Rows.Add(_dr)
        Next
        _getdatatable = Nothing
        Return ""
    End Function

    ''' <summary>
    ''' Clears and rebuilds the columns of both grids, binds each grid to its table, fills the
    ''' district descriptions, and then restores the saved layouts. It always returns an empty
    ''' string.
    ''' </summary>
    Private Function BuildGrid() As String
        With qgrdStatDedDesc
            .Columns.Clear()

            'Don't auto-generate columns
            .AutoGenerateColumns = False

            'Set the global money textbox rules
            .GlobalMoneyTextBox.DisplayZeroWhenEmpty = False
            .GlobalMoneyTextBox.DisplayDollarSign = True
            .GlobalMoneyTextBox.DisplayCommas = True
            .GlobalMoneyTextBox.MoneyPrecision = 4
            .GlobalMoneyTextBox.GridReturnUnformatted = False
            .GlobalMoneyTextBox.UnformattedLength = 15
            .GlobalMoneyTextBox.AllowNegativeNumbers = False

            ' This first Add makes the column index 0, which matches _GRD_DIST_RET_OPTION. Each
            ' later block likewise relies on its constant equaling the number of columns added
            ' before it.
            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_DIST_RET_OPTION).Name = _GRD_DIST_RET_OPTION_NAME
            .Columns(_GRD_DIST_RET_OPTION).HeaderText = "District Retirement Option Flag"
            .Columns(_GRD_DIST_RET_OPTION).ReadOnly = False
            .Columns(_GRD_DIST_RET_OPTION).Visible = True
            .Columns(_GRD_DIST_RET_OPTION).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_DIST_RET_OPTION).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_DIST_RET_OPTION).Width = 150

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_OPTION_CODE_1).Name = _GRD_OPTION_CODE_1_NAME
            .Columns(_GRD_OPTION_CODE_1).HeaderText = "District Retirement Option Flag"
            .Columns(_GRD_OPTION_CODE_1).ReadOnly = False
            .Columns(_GRD_OPTION_CODE_1).Visible = True
            .Columns(_GRD_OPTION_CODE_1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_OPTION_CODE_1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_OPTION_CODE_1).Width = 150

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_OPTION_CODE_2).Name = _GRD_OPTION_CODE_2_NAME
            .Columns(_GRD_OPTION_CODE_2).HeaderText = "District Retirement Option Flag"
            .Columns(_GRD_OPTION_CODE_2).ReadOnly = False
            .Columns(_GRD_OPTION_CODE_2).Visible = True
            .Columns(_GRD_OPTION_CODE_2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_OPTION_CODE_2).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_OPTION_CODE_2).Width = 150

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_OPTION_CODE_3).Name = _GRD_OPTION_CODE_3_NAME
            .Columns(_GRD_OPTION_CODE_3).HeaderText = "District Retirement Option Flag"
            .Columns(_GRD_OPTION_CODE_3).ReadOnly = False
            .Columns(_GRD_OPTION_CODE_3).Visible = True
            .Columns(_GRD_OPTION_CODE_3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_OPTION_CODE_3).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_OPTION_CODE_3).Width = 150

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_OPTION_CODE_4).Name = _GRD_OPTION_CODE_4_NAME
            .Columns(_GRD_OPTION_CODE_4).HeaderText = "District Retirement Option Flag"
            .Columns(_GRD_OPTION_CODE_4).ReadOnly = False
            .Columns(_GRD_OPTION_CODE_4).Visible = True
            .Columns(_GRD_OPTION_CODE_4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_OPTION_CODE_4).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_OPTION_CODE_4).Width = 150


            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_OPTION_CODE_11).Name = _GRD_OPTION_CODE_11_NAME
            .Columns(_GRD_OPTION_CODE_11).HeaderText = "District Retirement Option Flag"
            .Columns(_GRD_OPTION_CODE_11).ReadOnly = False
            .Columns(_GRD_OPTION_CODE_11).Visible = True
            .Columns(_GRD_OPTION_CODE_11).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_OPTION_CODE_11).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_OPTION_CODE_11).Width = 150

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_OPTION_CODE_OTHER).Name = _GRD_OPTION_CODE_OTHER_NAME
            .Columns(_GRD_OPTION_CODE_OTHER).HeaderText = "District Retirement Option Flag"
            .Columns(_GRD_OPTION_CODE_OTHER).ReadOnly = False
            .Columns(_GRD_OPTION_CODE_OTHER).Visible = True
            .Columns(_GRD_OPTION_CODE_OTHER).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_OPTION_CODE_OTHER).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_OPTION_CODE_OTHER).Width = 150

            ' AutoGenerateColumns is off, so only the DataPropertyName links set below connect
            ' these columns to the _StatDedDescGrid columns created in BuildDT.
            .DataSource = _StatDedDescGrid
            .Columns(_GRD_DIST_RET_OPTION_NAME).DataPropertyName = _GRD_DIST_RET_OPTION_NAME
            .Columns(_GRD_OPTION_CODE_1_NAME).DataPropertyName = _GRD_OPTION_CODE_1_NAME
            .Columns(_GRD_OPTION_CODE_2_NAME).DataPropertyName = _GRD_OPTION_CODE_2_NAME
            .Columns(_GRD_OPTION_CODE_3_NAME).DataPropertyName = _GRD_OPTION_CODE_3_NAME
            .Columns(_GRD_OPTION_CODE_4_NAME).DataPropertyName = _GRD_OPTION_CODE_4_NAME
            .Columns(_GRD_OPTION_CODE_11_NAME).DataPropertyName = _GRD_OPTION_CODE_11_NAME
            .Columns(_GRD_OPTION_CODE_OTHER_NAME).DataPropertyName = _GRD_OPTION_CODE_OTHER_NAME

            ' Restores the layout saved under the key "qgrdStatDedDesc". SaveSettings must use the
            ' same key, or saved widths and order are never found.
            LoadGridSettings(qgrdStatDedDesc, True, True, False, "qgrdStatDedDesc")

        End With

        'Builds The District Grid
        With qgrdDistrictSettings
            .Columns.Clear()

            'Don't auto-generate columns
            .AutoGenerateColumns = False

            'Set the global money textbox rules
            .GlobalMoneyTextBox.DisplayZeroWhenEmpty = False
            .GlobalMoneyTextBox.DisplayDollarSign = True
            .GlobalMoneyTextBox.DisplayCommas = True
            .GlobalMoneyTextBox.MoneyPrecision = 4
            .GlobalMoneyTextBox.GridReturnUnformatted = False
            .GlobalMoneyTextBox.UnformattedLength = 15
            .GlobalMoneyTextBox.AllowNegativeNumbers = False

            ' Same column pattern as the first grid. Here the header text reuses the column name
            ' "District".
            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_DIST_DIST_RET_OPTION).Name = _GRD_DIST_DIST_RET_OPTION_NAME
            .Columns(_GRD_DIST_DIST_RET_OPTION).HeaderText = _GRD_DIST_DIST_RET_OPTION_NAME
            .Columns(_GRD_DIST_DIST_RET_OPTION).ReadOnly = False
            .Columns(_GRD_DIST_DIST_RET_OPTION).Visible = True
            .Columns(_GRD_DIST_DIST_RET_OPTION).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_DIST_DIST_RET_OPTION).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_DIST_DIST_RET_OPTION).Width = 150

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_DIST_OPTION_CODE_1).Name = _GRD_DIST_OPTION_CODE_1_NAME
            .Columns(_GRD_DIST_OPTION_CODE_1).HeaderText = "PERPAY District PERS"
            .Columns(_GRD_DIST_OPTION_CODE_1).ReadOnly = False
            .Columns(_GRD_DIST_OPTION_CODE_1).Visible = True
            .Columns(_GRD_DIST_OPTION_CODE_1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_DIST_OPTION_CODE_1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_DIST_OPTION_CODE_1).Width = 150

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_DIST_OPTION_CODE_2).Name = _GRD_DIST_OPTION_CODE_2_NAME
            .Columns(_GRD_DIST_OPTION_CODE_2).HeaderText = "PERPAY District STRS"
            .Columns(_GRD_DIST_OPTION_CODE_2).ReadOnly = False
            .Columns(_GRD_DIST_OPTION_CODE_2).Visible = True
            .Columns(_GRD_DIST_OPTION_CODE_2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_DIST_OPTION_CODE_2).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_DIST_OPTION_CODE_2).Width = 150

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_DIST_OPTION_CODE_3).Name = _GRD_DIST_OPTION_CODE_3_NAME
            .Columns(_GRD_DIST_OPTION_CODE_3).HeaderText = "RETSYS District PERS"
            .Columns(_GRD_DIST_OPTION_CODE_3).ReadOnly = False
            .Columns(_GRD_DIST_OPTION_CODE_3).Visible = True
            .Columns(_GRD_DIST_OPTION_CODE_3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_DIST_OPTION_CODE_3).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_DIST_OPTION_CODE_3).Width = 150

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_DIST_OPTION_CODE_4).Name = _GRD_DIST_OPTION_CODE_4_NAME
            .Columns(_GRD_DIST_OPTION_CODE_4).HeaderText = "RETSYS District STRS"
            .Columns(_GRD_DIST_OPTION_CODE_4).ReadOnly = False
            .Columns(_GRD_DIST_OPTION_CODE_4).Visible = True
            .Columns(_GRD_DIST_OPTION_CODE_4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_DIST_OPTION_CODE_4).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_DIST_OPTION_CODE_4).Width = 150

            ' Hidden but still needed. UpdateDistGrid reads the raw option letters from these
            ' cells by index to work out the visible descriptions.
            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_1).Name = _GRD_DIST_HOLD_OPTION_CODE_1_NAME
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_1).HeaderText = "PERPAY District STRS"
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_1).ReadOnly = False
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_1).Visible = False
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_1).Width = 150

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_2).Name = _GRD_DIST_HOLD_OPTION_CODE_2_NAME
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_2).HeaderText = "PERPAY District STRS"
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_2).ReadOnly = False
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_2).Visible = False
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_2).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_2).Width = 150

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_3).Name = _GRD_DIST_HOLD_OPTION_CODE_3_NAME
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_3).HeaderText = "PERPAY District STRS"
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_3).ReadOnly = False
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_3).Visible = False
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_3).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_3).Width = 150

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_4).Name = _GRD_DIST_HOLD_OPTION_CODE_4_NAME
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_4).HeaderText = "PERPAY District STRS"
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_4).ReadOnly = False
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_4).Visible = False
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_4).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_4).Width = 150

            ' LoadDistrictDT has already filled _StatDedDistCodes, so the grid has its rows before
            ' UpdateDistGrid runs below.
            .DataSource = _StatDedDistCodes
            .Columns(_GRD_DIST_DIST_RET_OPTION_NAME).DataPropertyName = _GRD_DIST_DIST_RET_OPTION_NAME
            ' Only the district label and the four hold columns are bound. The description columns
            ' get their values from UpdateDistGrid and not from the table.
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_1_NAME).DataPropertyName = _GRD_DIST_HOLD_OPTION_CODE_1_NAME
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_2_NAME).DataPropertyName = _GRD_DIST_HOLD_OPTION_CODE_2_NAME
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_3_NAME).DataPropertyName = _GRD_DIST_HOLD_OPTION_CODE_3_NAME
            .Columns(_GRD_DIST_HOLD_OPTION_CODE_4_NAME).DataPropertyName = _GRD_DIST_HOLD_OPTION_CODE_4_NAME

            ' The initial fill. BuildDT left the combo on its blank value, so every description
            ' comes from a Case Else branch; for example, flag "B" with option "" gives "EE pays
            ' full contrib post-tax". If binding the combo in BuildDT already raised
            ' SelectedValueChanged, the grid had no rows then, and that call did nothing.
            UpdateDistGrid()

            LoadGridSettings(qgrdDistrictSettings, True, True, False, "qgrdDistrictSettings")
        End With
        Return ""
    End Function

    ''' <summary>
    ''' Creates columns only when a table has none and rebuilds the rows of the reference table. The
    ''' profile option table gets its columns with no such check, and a DataTable throws on a
    ''' duplicate column name, so this runs once per form, from Load. It always returns an empty
    ''' string.
    ''' </summary>
    Private Function BuildDT() As String

        If _StatDedDescGrid.Columns.Count = 0 Then
            With _StatDedDescGrid
                .Columns.Add(_GRD_DIST_RET_OPTION_NAME)
                .Columns.Add(_GRD_OPTION_CODE_1_NAME)
                .Columns.Add(_GRD_OPTION_CODE_2_NAME)
                .Columns.Add(_GRD_OPTION_CODE_3_NAME)
                .Columns.Add(_GRD_OPTION_CODE_4_NAME)
                .Columns.Add(_GRD_OPTION_CODE_11_NAME)
                .Columns.Add(_GRD_OPTION_CODE_OTHER_NAME)
            End With
        End If
        _StatDedDescGrid.Rows.Clear()
        Dim _dr As DataRow = _StatDedDescGrid.NewRow
        ' One row per district flag, with one column per profile option code. These texts mirror
        ' the tables in GetProfileDesc, so a wording change in one place should be made in the
        ' other as well.
        _dr(_GRD_DIST_RET_OPTION_NAME) = "Blank"
        _dr(_GRD_OPTION_CODE_1_NAME) = "EE pays full contrib post-tax"
        _dr(_GRD_OPTION_CODE_2_NAME) = "EE pays full contrib post-tax"
        _dr(_GRD_OPTION_CODE_3_NAME) = "EE pays full contrib post-tax"
        _dr(_GRD_OPTION_CODE_4_NAME) = "EE pays full contrib post-tax"
        _dr(_GRD_OPTION_CODE_11_NAME) = "EE pays full contrib post-tax"
        _dr(_GRD_OPTION_CODE_OTHER_NAME) = "EE pays full contrib post-tax"
        _StatDedDescGrid.Rows.Add(_dr)

        _dr = _StatDedDescGrid.NewRow
        _dr(_GRD_DIST_RET_OPTION_NAME) = "P (Pickup)"
        _dr(_GRD_OPTION_CODE_1_NAME) = "EE pays full contrib pre-tax"
        _dr(_GRD_OPTION_CODE_2_NAME) = "EE pays full contrib post-tax"
        _dr(_GRD_OPTION_CODE_3_NAME) = "EE pays full contrib pre-tax STRS only PERS treats '03’ as post-tax"
        _dr(_GRD_OPTION_CODE_4_NAME) = "EE pays full contrib post-tax"
        _dr(_GRD_OPTION_CODE_11_NAME) = "EE pays full contrib post-tax"
        _dr(_GRD_OPTION_CODE_OTHER_NAME) = "EE pays full contrib post-tax"
        _StatDedDescGrid.Rows.Add(_dr)

        _dr = _StatDedDescGrid.NewRow
        _dr(_GRD_DIST_RET_OPTION_NAME) = "B (Buyout)"
        _dr(_GRD_OPTION_CODE_1_NAME) = "ER pays full contrib"
        _dr(_GRD_OPTION_CODE_2_NAME) = "ER pays partial contrib EE pays balance post-tax"
        _dr(_GRD_OPTION_CODE_3_NAME) = "EE pays full contrib post-tax"
        _dr(_GRD_OPTION_CODE_4_NAME) = "EE pays full contrib post-tax"
        _dr(_GRD_OPTION_CODE_11_NAME) = "ER pays full contrib ER contrib subject to PERS ((buyout+)"
        _dr(_GRD_OPTION_CODE_OTHER_NAME) = "EE pays full contrib post-tax"
        _StatDedDescGrid.Rows.Add(_dr)

        _dr = _StatDedDescGrid.NewRow
        _dr(_GRD_DIST_RET_OPTION_NAME) = "X (Pickup and Buyout)"
        _dr(_GRD_OPTION_CODE_1_NAME) = "ER pays full contrib"
        _dr(_GRD_OPTION_CODE_2_NAME) = "ER pays partial contrib EE pays balance post-tax"
        _dr(_GRD_OPTION_CODE_3_NAME) = "EE pays full contrib pre-tax"
        _dr(_GRD_OPTION_CODE_4_NAME) = "ER pays partial contrib EE pays balance pre-tax"
        _dr(_GRD_OPTION_CODE_11_NAME) = "ER pays full contrib ER contrib subject to PERS (buyout+)"
        _dr(_GRD_OPTION_CODE_OTHER_NAME) = "EE pays full contrib post-tax"
        _StatDedDescGrid.Rows.Add(_dr)

        'Builds the District Grid Data Table here
        If _StatDedDistCodes.Columns.Count = 0 Then
            With _StatDedDistCodes
                .Columns.Add(_GRD_DIST_DIST_RET_OPTION_NAME)
                .Columns.Add(_GRD_DIST_OPTION_CODE_1_NAME)
                .Columns.Add(_GRD_DIST_OPTION_CODE_2_NAME)
                .Columns.Add(_GRD_DIST_OPTION_CODE_3_NAME)
                .Columns.Add(_GRD_DIST_OPTION_CODE_4_NAME)
                .Columns.Add(_GRD_DIST_HOLD_OPTION_CODE_1_NAME)
                .Columns.Add(_GRD_DIST_HOLD_OPTION_CODE_2_NAME)
                .Columns.Add(_GRD_DIST_HOLD_OPTION_CODE_3_NAME)
                .Columns.Add(_GRD_DIST_HOLD_OPTION_CODE_4_NAME)
            End With
        End If

        With _StatDedProfileOption
            .Columns.Add("Value")
            .Columns.Add("Description")
            ' The blank first row gives the combo an empty choice, and GetProfileDesc maps it
            ' through its Case Else branches.
            _dr = .NewRow
            _dr("Value") = ""
            _dr("Description") = ""
            .Rows.Add(_dr)
            _dr = .NewRow
            _dr("Value") = "01"
            _dr("Description") = "01"
            .Rows.Add(_dr)
            _dr = .NewRow
            _dr("Value") = "02"
            _dr("Description") = "02"
            .Rows.Add(_dr)
            _dr = .NewRow
            _dr("Value") = "03"
            _dr("Description") = "03"
            .Rows.Add(_dr)
            _dr = .NewRow
            _dr("Value") = "04"
            _dr("Description") = "04"
            .Rows.Add(_dr)
            qcmbStatDedOption.DataSource = _StatDedProfileOption
            qcmbStatDedOption.DisplayMember = "Description"
            qcmbStatDedOption.ValueMember = "Value"
            ' Selects the blank first row. SelectedValue is then "" and not Nothing, so
            ' UpdateDistGrid goes ahead and fills the grid.
            qcmbStatDedOption.SelectedValue = "" 'Default to the first profile option in all cases
        End With
        Return ""
    End Function

    ''' <summary>
    ''' Handles both the toolbar and the menu item. A wait cursor that is already showing means a
    ''' close is in progress, so a repeated click is ignored. Finally always restores the cursor.
    ''' </summary>
    Private Sub tsbExit_Click(sender As Object, e As EventArgs) Handles tsbExit.Click, mnuExit.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.Close()
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same wait-cursor check as Exit, so a second click during printing does nothing, and
    ''' the cursor is reset even when printing throws.
    ''' </summary>
    Private Sub tsbPrintScreen_Click(sender As Object, e As EventArgs) Handles tsbPrintScreen.Click, mnuPrintScreen.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            TELTANORFormPrinter.PrintForm(Me, True, True)
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

#Region "Save Settings"

    ''' <summary>
    ''' Uses the same grid keys as the LoadGridSettings calls in BuildGrid. Any exception is
    ''' discarded so that closing goes on.
    ''' </summary>
    Private Sub SaveSettings()
        Try
            SaveGridSettings(qgrdStatDedDesc, True, True, True, "qgrdStatDedDesc")
            SaveGridSettings(qgrdDistrictSettings, True, True, True, "qgrdDistrictSettings")
            SaveFormSettings(Me, "")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Restores the saved form settings. Errors are swallowed, so a missing or unreadable setting
    ''' leaves the designer layout in place.
    ''' </summary>
    Private Sub LoadSettings()
        Try
            LoadFormSettings(Me, 890, 700, "")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The menu item and the toolbar button share each icon. The tooltips name the shortcut keys.
    ''' </summary>
    Private Sub SetupIcons()
        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")
        mnuExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        tsbExit.ToolTipText = "Close/Cancel - [F12]"
        tsbExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        mnuPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
    End Sub
#End Region

    ''' <summary>
    ''' Shared, so it can be attached to the shared _SCB.NotifyServerTimeout event without an
    ''' instance. It detaches itself first, so one subscription fires it at most once, and then
    ''' clears _IsProcessing. A failure to detach is ignored, so the flag is still reset.
    ''' </summary>
    Friend Shared Sub HandleTimeout(ByVal sender As Object)
        Try
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch
        End Try
        _IsProcessing = False
    End Sub

    ''' <summary>
    ''' Every change of profile option works out all district descriptions again, because they
    ''' depend on both the district letter and the selected option.
    ''' </summary>
    Private Sub qcmbStatDedOption_SelectedValueChanged(sender As Object, e As EventArgs) Handles qcmbStatDedOption.SelectedValueChanged
        UpdateDistGrid()
    End Sub

    ''' <summary>
    ''' Skips all work while the combo has no selected value. For each row, it reads a hidden hold
    ''' cell, maps it through GetProfileDesc, and writes the result into the matching visible cell;
    ''' for example, hold 1 "P" with option "01" gives "EE pays fullcontrib pre-tax". It always
    ''' returns an empty string.
    ''' </summary>
    Private Function UpdateDistGrid() As String
        'Update Grid 2
        With qgrdDistrictSettings
            If qcmbStatDedOption.SelectedValue IsNot Nothing Then
                For i = 0 To .RowCount - 1
                    ' ToString turns a DBNull hold cell into an empty string, and GetProfileDesc
                    ' then handles it in its outer Case Else.
                    .Item(_GRD_DIST_OPTION_CODE_1, i).Value = GetProfileDesc(.Item(_GRD_DIST_HOLD_OPTION_CODE_1, i).Value.ToString)
                    .Item(_GRD_DIST_OPTION_CODE_2, i).Value = GetProfileDesc(.Item(_GRD_DIST_HOLD_OPTION_CODE_2, i).Value.ToString)
                    .Item(_GRD_DIST_OPTION_CODE_3, i).Value = GetProfileDesc(.Item(_GRD_DIST_HOLD_OPTION_CODE_3, i).Value.ToString)
                    .Item(_GRD_DIST_OPTION_CODE_4, i).Value = GetProfileDesc(.Item(_GRD_DIST_HOLD_OPTION_CODE_4, i).Value.ToString)
                Next
            End If
        End With
        Return ""
    End Function

    ''' <summary>
    ''' A two-level lookup: the outer Select matches the district flag letter exactly and
    ''' case-sensitively, and the inner one matches the combo's selected value. Every inner Select
    ''' ends in Case Else, so the empty default is always replaced and the result is never empty. A
    ''' letter such as "p" or "P " with a space falls to the outer Case Else.
    ''' </summary>
    Private Function GetProfileDesc(ByVal strValue As String) As String
        GetProfileDesc = ""
        Select Case strValue
            Case "B"
                ' Reads the combo directly instead of taking a parameter, so the result follows
                ' the current selection. Callers must make sure SelectedValue is not Nothing, as
                ' UpdateDistGrid does.
                Select Case qcmbStatDedOption.SelectedValue.ToString()
                    Case "01"
                        GetProfileDesc = "ER pays full contrib"
                    Case "02"
                        GetProfileDesc = "ER pays partial contrib EE pays balance post-tax"
                    Case "03"
                        GetProfileDesc = "EE pays full contrib post-tax"
                    Case "04"
                        GetProfileDesc = "EE pays full contrib post-tax"
                    Case "11"
                        GetProfileDesc = "ER pays full contrib ER contrib subject to PERS (buyout+)"
                    Case Else
                        GetProfileDesc = "EE pays full contrib post-tax"
                End Select
            ' For "P", only "01" and "03" give pre-tax texts. "02", "04", "11" and anything else
            ' give the post-tax default.
            Case "P"
                Select Case qcmbStatDedOption.SelectedValue.ToString()
                    Case "01"
                        GetProfileDesc = "EE pays fullcontrib pre-tax"
                    Case "02"
                        GetProfileDesc = "EE pays full contrib post-tax"
                    Case "03"
                        GetProfileDesc = "EE pays full contrib pre-tax STRS only PERS treats '03’ as post-tax"
                    Case "04"
                        GetProfileDesc = "EE pays full contrib post-tax"
                    Case "11"
                        GetProfileDesc = "EE pays full contrib post-tax"
                    Case Else
                        GetProfileDesc = "EE pays full contrib post-tax"
                End Select

            ' Uses the same texts as "B" for "01", "02" and "11". It differs only at "03", which
            ' is pre-tax here, and at "04", which is partial ER with an EE pre-tax balance.
            Case "X"
                Select Case qcmbStatDedOption.SelectedValue.ToString()
                    Case "01"
                        GetProfileDesc = "ER pays full contrib"
                    Case "02"
                        GetProfileDesc = "ER pays partial contrib EE pays balance post-tax"
                    Case "03"
                        GetProfileDesc = "EE pays full contrib pre-tax"
                    Case "04"
                        GetProfileDesc = "ER pays partial contrib EE pays balance pre-tax"
                    Case "11"
                        GetProfileDesc = "ER pays full contrib ER contrib subject to PERS (buyout+)"
                    Case Else
                        GetProfileDesc = "EE pays full contrib post-tax"
                End Select
            ' Covers the blank flag, empty or DBNull hold values and any unknown letter. Every
            ' option code gives the same post-tax text here.
            Case Else
                Select Case qcmbStatDedOption.SelectedValue.ToString()
                    Case "01"
                        GetProfileDesc = "EE pays full contrib post-tax"
                    Case "02"
                        GetProfileDesc = "EE pays full contrib post-tax"
                    Case "03"
                        GetProfileDesc = "EE pays full contrib post-tax"
                    Case "04"
                        GetProfileDesc = "EE pays full contrib post-tax"
                    Case "11"
                        GetProfileDesc = "EE pays full contrib post-tax"
                    Case Else
                        GetProfileDesc = "EE pays full contrib post-tax"
                End Select
        End Select
    End Function

End Class
