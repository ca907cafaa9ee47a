' Maintains statutory deduction profile records: a profile key, a description, a usage code and up
' to twenty deduction entries, shown in a ten-row grid made of two four-column groups. On load the
' form builds its lookup tables, fetches the deduction code list from the server and binds the
' grid. It then either fetches the record for the main form's current row or shows a blank grid
' for adding. A fetched record is one string holding two fixed-size M_STA_DED_PROFLE slices of ten
' entries each, which Setdata spreads across the grid. VerifyData packs the non-blank grid entries
' into the strHold arrays, and SaveData splits those into two profiles and sends them as an add,
' update or delete. The flags _FormLoading, _Dirty and _boofromDelete coordinate the event
' handlers with these steps.
Imports TELTANORSystem
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports CS = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations


Partial Public Class frmSPMF
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Master file definition supplied by the caller. Its SecurityID is the master file ID sent
    ''' with every fetch and save, and its description feeds the title.
    ''' </summary>
    Private _MasterFile As CMasterfile
    ''' <summary>
    ''' Created in SetUpStatusStrips and Nothing until then, which is why the Dirty setter and
    ''' SetFormMode guard or catch around their use of it.
    ''' </summary>
    Private _SSManager As TELTANORStatusStripManager

    ''' <summary>
    ''' Current data access mode (add, edit or read-only). It drives EnableDisableFields, the
    ''' unsaved-change prompts and SaveData's add/update choice, and decides whether Setdata
    ''' overwrites the key field.
    ''' </summary>
    Private _Mode As TELTANOREnumerations.DATA_FORM_MODE
    Private _Dirty As Boolean
    Private _MyTitle As String

    ''' <summary>
    ''' Shared by all instances of the form; HandleTimeout clears it when the server reports a
    ''' timeout.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSocketProxy

    ''' <summary>
    ''' Set while code itself changes the displayed record or the sibling list, so the cboSiblings
    ''' selection handler ignores changes that the user did not make.
    ''' </summary>
    Private _FormLoading As Boolean = False
    Private _DDLoading As Boolean = False
    ''' <summary>
    ''' When this is true in add mode, Load skips fetching the main form's current row and starts
    ''' with a blank grid.
    ''' </summary>
    Private _ModeAddNoPreload As Boolean = False

    Private _InitialRow As Integer

    ''' <summary>
    ''' Holds the two profile slices of one record in indices 0 and 1. ReDim (2) gives three slots,
    ''' but every loop in this form stops at index 1.
    ''' </summary>
    Private _StatDedProfiles(2) As M_STA_DED_PROFLE
    Private _LastVerifyError As String = ""

    Dim booPayScheduleEntered As Boolean = False
    Dim booDefPayScheduleEntered As Boolean = False

#Region "Datatables for this form"
    ''' <summary>
    ''' Key/description pairs built by LoadSiblings and bound to cboSiblings.
    ''' </summary>
    Private _Siblings As DataTable

    ''' <summary>
    ''' Bound data source of qgrdStatDeds. BuildDT creates its eight text columns under the
    ''' _GRD_*_NAME names so that BuildGrid can tie each grid column to one of them through
    ''' DataPropertyName.
    ''' </summary>
    Private _StatDedGrid As New DataTable("_StatDedGrid")
    ''' <summary>
    ''' Deduction code lookup with Value (the trimmed code), Description and two combined display
    ''' forms. BuildGrid gives each code combo column its own copy of this table.
    ''' </summary>
    Private _StatDedCodes As New DataTable("_StatDedCodes")
    ''' <summary>
    ''' Choices for qcmbUsed, filled in BuildDT.
    ''' </summary>
    Private _Used As New DataTable("_Used")
    ''' <summary>
    ''' Option choices used as the shared data source of both option combo columns.
    ''' </summary>
    Private _Option As New DataTable("_Option")
#End Region

#Region "Routines used to add items to the datatables"
    Private _CurrentFormat As String = ""
#End Region

    ''' <summary>
    ''' True only while a delete runs. It makes SaveData skip VerifyData and send a delete instead
    ''' of an add or update.
    ''' </summary>
    Private _boofromDelete As Boolean = False
    ''' <summary>
    ''' Packed grid entries written by VerifyData and read by SaveData. Entries 0-9 go to the first
    ''' profile and 10-19 to the second; index 20 exists because of the ReDim bound but is never
    ''' written.
    ''' </summary>
    Private strHoldStaDed(20) As String
    Private strHoldOpt(20) As String
    Private strHoldCY(20) As String
    Private strHoldRate(20) As Double

#Region "Constants to build data grid columns"
    ''' <summary>
    ''' Column indices of the two code groups per row. VerifyData and the grid event handlers
    ''' use these; Setdata computes the same numbers 0-7, which must stay in step with them.
    ''' </summary>
    Private Const _GRD_STAT_DED1 As Integer = 0

    Private Const _GRD_OPTION1 As Integer = 1

    Private Const _GRD_CY1 As Integer = 2

    Private Const _GRD_RATE1 As Integer = 3

    Private Const _GRD_STAT_DED2 As Integer = 4

    Private Const _GRD_OPTION2 As Integer = 5

    Private Const _GRD_CY2 As Integer = 6

    Private Const _GRD_RATE2 As Integer = 7

    Private Const _GRD_STAT_DED1_NAME As String = "StatutoryDeduction1"

    Private Const _GRD_OPTION1_NAME As String = "Opt1"

    Private Const _GRD_CY1_NAME As String = "Cy1"

    Private Const _GRD_RATE1_NAME As String = "Rate1"

    Private Const _GRD_STAT_DED2_NAME As String = "StatutoryDeduction2"

    Private Const _GRD_OPTION2_NAME As String = "Opt2"

    Private Const _GRD_CY2_NAME As String = "Cy2"

    Private Const _GRD_RATE2_NAME As String = "Rate2"
#End Region

    ''' <summary>
    ''' Read-only mode forces the flag to False. The '*' in the status strip's DirtyPanel follows
    ''' the flag only when it is set through this property; the change handlers at the end of the
    ''' class write _Dirty directly and leave the panel as it was.
    ''' </summary>
    Public Property Dirty As Boolean
        Get
            Return _Dirty
        End Get
        Set(value As Boolean)
            Try
                If Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_ACCESS_READ_ONLY Then
                    value = False
                End If
                _Dirty = value
                ' Stops quietly when the status strip manager or its DirtyPanel does not exist
                ' yet, which is the case before SetUpStatusStrips runs during Load.
                If _SSManager Is Nothing Then Exit Property Else If _SSManager.UpperStatusStrip.Items.Item("DirtyPanel") Is Nothing Then Exit Property
                If _Dirty Then
                    _SSManager.UpperStatusStrip.Items.Item("DirtyPanel").Text = "*"
                Else
                    _SSManager.UpperStatusStrip.Items.Item("DirtyPanel").Text = ""
                End If
            Catch ex As Exception

            End Try
        End Set
    End Property

    Public Property Title As String
        Get
            Return _MyTitle
        End Get
        Set(value As String)
            _MyTitle = value
        End Set
    End Property

    Public Property ModeAddNoPreload As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return _ModeAddNoPreload
        End Get
        Set(value As Boolean)
            _ModeAddNoPreload = value
        End Set
    End Property

    Public Property InitialRow As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(value As Integer)
            _InitialRow = value
        End Set
    End Property


    ''' <summary>
    ''' Setting this also builds the title; for example, description 'ABC ' and ID 'XY' give 'ABC
    ''' (XY)'. The title is left unchanged when SecurityID is Nothing, and a Nothing value throws on
    ''' the SecurityID access.
    ''' </summary>
    Friend Property MasterFile As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(value As CMasterfile)
            Me._MasterFile = value
            If value.SecurityID IsNot Nothing Then
                Title = Trim(value.Description) + " (" & Trim(value.SecurityID) & ")"
            End If
        End Set
    End Property

    ''' <summary>
    ''' Plain storage with no side effects. Changing the mode here does not refresh any controls;
    ''' EnableDisableFields or SetFormMode has to run afterwards for the screen to match.
    ''' </summary>
    Friend Property Mode As TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return Me._Mode
        End Get
        Set(value As TELTANOREnumerations.DATA_FORM_MODE)
            Me._Mode = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The user can cancel the close only in add or edit mode and only with unsaved changes. Grid
    ''' and form layout are saved whether or not the close is cancelled.
    ''' </summary>
    Private Sub frmSPMF_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Me.Dirty = True Then
            If Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.MODE_ADD OrElse Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.MODE_EDIT Then
                If Me.Dirty = True Then
                    If MsgBox("The data on the form has been changed." + ChrW(13) + ChrW(10) + "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        e.Cancel = True
                    End If
                End If
            End If
        End If
        SaveSettings()
    End Sub

    ''' <summary>
    ''' The order of these calls matters. BuildDT creates the grid table's columns and the option
    ''' list, and LoadMasterFiles fills the code list. BuildGrid needs all of them for its combo
    ''' data sources and its column bindings.
    ''' </summary>
    Private Sub frmSPMF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BuildDT()
        'first load the dropdown boxes
        LoadMasterFiles()

        'build the data grid
        BuildGrid()

        'load the saved form size and positioning
        LoadSettings()

        'setup the status bars so that they can show the data access mode 
        'as well as the record position if necessary
        SetUpStatusStrips()

        'setup the icons on the toolbar
        SetupIcons()

        'if we're adding a record, then don't load any data.  Otherwise, load the 
        'first row's data
        If Me.Mode <> CS.DATA_FORM_MODE.MODE_ADD OrElse ModeAddNoPreload = False Then
            ' Column 1 of the main form's current master file row supplies the key to select in
            ' cboSiblings. SetDropDowns then resets the grid and fetches that record.
            SetDropDowns(_mainForm.qgrdMasterFileData.GetCellValue(1, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString)
        Else
            ' Add mode with ModeAddNoPreload set starts with ten empty rows and does not fetch
            ' anything.
            LoadBlankGrid()
        End If
        'enable/disable fields as necessary based on the mode
        EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Rebuilds the deduction code lookup from the server's master file list. The columns and the
    ''' primary key on Value are created only on the first call.
    ''' </summary>
    Private Function LoadMasterFiles() As String
        Dim drNew As DataRow
        If _StatDedCodes.Columns.Count = 0 Then
            Dim Value As New DataColumn("Value")
            Dim Description As New DataColumn("Description")
            Dim DescriptionCode As New DataColumn("DescriptionCode")
            Dim CodeDescription As New DataColumn("CodeDescription")
            Dim PK(1) As DataColumn
            _StatDedCodes.Columns.Add(Value)
            _StatDedCodes.Columns.Add(Description)
            _StatDedCodes.Columns.Add(DescriptionCode)
            _StatDedCodes.Columns.Add(CodeDescription)
            PK(0) = Value
            _StatDedCodes.PrimaryKey = PK
        End If

        _PayCodeDataTable.Rows.Clear()

        ' A blank first row lets each code combo show an empty choice. It stays first after the
        ' 'Value ASC' sort because the empty string orders before any code.
        drNew = _StatDedCodes.NewRow
        drNew.Item("Value") = ""
        drNew.Item("Description") = ""
        drNew.Item("CodeDescription") = ""
        drNew.Item("DescriptionCode") = ""
        _StatDedCodes.Rows.Add(drNew)

        Dim varreturnvar() As String 'holds data sent back from server
        ' Each returned string is a fixed-width record, and only those starting with 'D' become
        ' codes.
        varreturnvar = GlobalServerCalls.CallForMasterFileData("SD  ", UserDiNo, "", "", "", "", "", True)

        Dim intcount As Integer
        'format includes coding 4 char value plus 12 char description
        For intcount = 0 To UBound(varreturnvar)
            If Mid(varreturnvar(intcount), 1, 1) = "D" Then
                drNew = _StatDedCodes.NewRow
                ' Positions 2-5 hold the code and 6-17 the description, so a record 'D' + 'AB  ' +
                ' description yields Value 'AB'. CodeDescription keeps the code untrimmed at four
                ' characters, which with the fixed-width font set in BuildGrid lines up the
                ' descriptions in the combo.
                drNew.Item("Value") = Trim(Mid(varreturnvar(intcount), 2, 4))
                drNew.Item("Description") = Trim(Mid(varreturnvar(intcount), 6, 12))
                drNew.Item("CodeDescription") = Mid(varreturnvar(intcount), 2, 4) + " - " + Trim(Mid(varreturnvar(intcount), 6, 12))
                drNew.Item("DescriptionCode") = Trim(Mid(varreturnvar(intcount), 6, 12)) + " (" + Mid(varreturnvar(intcount), 2, 4) + ")"
                ' A code that is already present violates the primary key on Value and makes
                ' Rows.Add throw. This function has no handler, so the exception reaches the
                ' caller.
                _StatDedCodes.Rows.Add(drNew)
            End If
        Next
        ' Sorting through a DataView and ToTable replaces _StatDedCodes with a new, ordered table.
        ' A reference to the old table taken before this line does not see the sort.
        Dim dv As New DataView(_StatDedCodes, Nothing, "Value ASC", DataViewRowState.CurrentRows)
        _StatDedCodes = dv.ToTable
        _StatDedCodes.AcceptChanges
        Return ""
    End Function

    ''' <summary>
    ''' Adds eight columns in the order of the _GRD_* index constants, as two identical four-column
    ''' groups. It then binds the grid to _StatDedGrid and restores the saved layout.
    ''' </summary>
    Private Function BuildGrid() As String
        'grid columns.  Need this to allow me to move into the code combo
        'column
        With qgrdStatDeds
            .Columns.Clear()
            .AutoGenerateColumns = False

            ' The shared money editor settings use four decimals and no negatives, matching the
            ' limits that EditingControlShowing applies to the rate columns.
            .GlobalMoneyTextBox.DisplayZeroWhenEmpty = False
            .GlobalMoneyTextBox.DisplayDollarSign = True
            .GlobalMoneyTextBox.DisplayCommas = True
            .GlobalMoneyTextBox.MoneyPrecision = 4
            .GlobalMoneyTextBox.GridReturnUnformatted = False
            .GlobalMoneyTextBox.UnformattedLength = 15
            .GlobalMoneyTextBox.AllowNegativeNumbers = False

            Dim combo1 As New DataGridViewComboBoxColumn

            ' Each code combo column gets its own copy of the lookup, so Setdata can add a 'Not on
            ' File' row to one column's list without touching the other. Later changes to
            ' _StatDedCodes also do not reach the grid.
            Dim combo1A As DataTable = _StatDedCodes.Copy
            combo1.DataSource = combo1A
            combo1.DisplayMember = "CodeDescription"
            combo1.ValueMember = "Value"

            .Columns.Add(combo1)
            .Columns(_GRD_STAT_DED1).Name = _GRD_STAT_DED1_NAME
            .Columns(_GRD_STAT_DED1).HeaderText = "Statutory Deduction"
            .Columns(_GRD_STAT_DED1).ReadOnly = False
            .Columns(_GRD_STAT_DED1).Visible = True
            .Columns(_GRD_STAT_DED1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_STAT_DED1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_STAT_DED1).Width = 160
            .Columns(_GRD_STAT_DED1).DefaultCellStyle.Font = New Font("Courier New", 8.25, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

            Dim combo2 As New DataGridViewComboBoxColumn
            ' Both option columns bind the same _Option table.
            combo2.DataSource = _Option
            combo2.DisplayMember = "Description"
            combo2.ValueMember = "Value"

            .Columns.Add(combo2)
            .Columns(_GRD_OPTION1).Name = _GRD_OPTION1_NAME
            .Columns(_GRD_OPTION1).HeaderText = "Opt"
            .Columns(_GRD_OPTION1).ReadOnly = False
            .Columns(_GRD_OPTION1).Visible = True
            .Columns(_GRD_OPTION1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_OPTION1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_OPTION1).Width = 50
            .Columns(_GRD_OPTION1).DefaultCellStyle.Font = New Font("Courier New", 8.25, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

            Dim QSSCOMBO1 As New TELTANORTextBoxColumn

            .Columns.Add(QSSCOMBO1)
            .Columns(_GRD_CY1).Name = _GRD_CY1_NAME
            .Columns(_GRD_CY1).HeaderText = "Cy"
            .Columns(_GRD_CY1).ReadOnly = False
            .Columns(_GRD_CY1).Visible = True
            .Columns(_GRD_CY1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_CY1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_CY1).Width = 25

            Dim QSSCOMBO2 As New TELTANORMoneyTextBoxColumn2

            .Columns.Add(QSSCOMBO2)
            .Columns(_GRD_RATE1).Name = _GRD_RATE1_NAME
            .Columns(_GRD_RATE1).HeaderText = "Rate"
            .Columns(_GRD_RATE1).ReadOnly = False
            .Columns(_GRD_RATE1).Visible = True
            .Columns(_GRD_RATE1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_RATE1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_RATE1).Width = 60


            Dim combo1B As New DataGridViewComboBoxColumn

            Dim combo1C As DataTable = _StatDedCodes.Copy
            combo1B.DataSource = combo1C
            combo1B.DisplayMember = "CodeDescription"
            combo1B.ValueMember = "Value"

            .Columns.Add(combo1B)
            .Columns(_GRD_STAT_DED2).Name = _GRD_STAT_DED2_NAME
            .Columns(_GRD_STAT_DED2).HeaderText = "Statutory Deduction"
            .Columns(_GRD_STAT_DED2).ReadOnly = False
            .Columns(_GRD_STAT_DED2).Visible = True
            .Columns(_GRD_STAT_DED2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_STAT_DED2).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_STAT_DED2).Width = 160
            .Columns(_GRD_STAT_DED2).DefaultCellStyle.Font = New Font("Courier New", 8.25, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

            Dim combo2B As New DataGridViewComboBoxColumn
            combo2B.DataSource = _Option
            combo2B.DisplayMember = "Description"
            combo2B.ValueMember = "Value"

            .Columns.Add(combo2B)
            .Columns(_GRD_OPTION2).Name = _GRD_OPTION2_NAME
            .Columns(_GRD_OPTION2).HeaderText = "Opt"
            .Columns(_GRD_OPTION2).ReadOnly = False
            .Columns(_GRD_OPTION2).Visible = True
            .Columns(_GRD_OPTION2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_OPTION2).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_OPTION2).Width = 50
            .Columns(_GRD_OPTION2).DefaultCellStyle.Font = New Font("Courier New", 8.25, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

            Dim QSSCOMBO1B As New TELTANORTextBoxColumn

            .Columns.Add(QSSCOMBO1B)
            .Columns(_GRD_CY2).Name = _GRD_CY2_NAME
            .Columns(_GRD_CY2).HeaderText = "Cy"
            .Columns(_GRD_CY2).ReadOnly = False
            .Columns(_GRD_CY2).Visible = True
            .Columns(_GRD_CY2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_CY2).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_CY2).Width = 25


            Dim QSSCOMBO2B As New TELTANORMoneyTextBoxColumn2

            .Columns.Add(QSSCOMBO2B)
            .Columns(_GRD_RATE2).Name = _GRD_RATE2_NAME
            .Columns(_GRD_RATE2).HeaderText = "Rate"
            .Columns(_GRD_RATE2).ReadOnly = False
            .Columns(_GRD_RATE2).Visible = True
            .Columns(_GRD_RATE2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_RATE2).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_RATE2).Width = 60


            ' Binding happens after all columns exist. Because AutoGenerateColumns is off, the
            ' DataPropertyName lines below are what tie each grid column to the _StatDedGrid
            ' column of the same name.
            .DataSource = _StatDedGrid

            .Columns(_GRD_STAT_DED1_NAME).DataPropertyName = _GRD_STAT_DED1_NAME
            .Columns(_GRD_OPTION1_NAME).DataPropertyName = _GRD_OPTION1_NAME
            .Columns(_GRD_CY1_NAME).DataPropertyName = _GRD_CY1_NAME
            .Columns(_GRD_RATE1_NAME).DataPropertyName = _GRD_RATE1_NAME
            .Columns(_GRD_STAT_DED2_NAME).DataPropertyName = _GRD_STAT_DED2_NAME
            .Columns(_GRD_OPTION2_NAME).DataPropertyName = _GRD_OPTION2_NAME
            .Columns(_GRD_CY2_NAME).DataPropertyName = _GRD_CY2_NAME
            .Columns(_GRD_RATE2_NAME).DataPropertyName = _GRD_RATE2_NAME


            ' Restores the user's saved layout for this grid; SaveSettings writes it back on
            ' close.
            LoadGridSettings(qgrdStatDeds, True, True, False, "qgrdStatDeds")
        End With
        Return ""
    End Function

    ''' <summary>
    ''' Replaces the grid data with exactly ten empty rows, the number that VerifyData walks
    ''' through. AcceptChanges then marks the new rows as unchanged.
    ''' </summary>
    Private Sub LoadBlankGrid()
        Try
            _StatDedGrid.Rows.Clear()
            Dim intcount As Integer
            Dim dr As DataRow
            For intcount = 0 To 9
                dr = _StatDedGrid.NewRow
                _StatDedGrid.Rows.Add(dr)
            Next
        Catch ex As Exception

        End Try
        _StatDedGrid.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Creates the grid table's columns and the two fixed lookup lists. Load calls it once; a
    ''' second call would add duplicate column names, which a DataTable rejects with an exception.
    ''' </summary>
    Private Function BuildDT() As String
        'Build the grid datatable and add columns
        With _StatDedGrid
            .Columns.Add(_GRD_STAT_DED1_NAME)
            .Columns.Add(_GRD_OPTION1_NAME)
            .Columns.Add(_GRD_CY1_NAME)
            .Columns.Add(_GRD_RATE1_NAME)
            .Columns.Add(_GRD_STAT_DED2_NAME)
            .Columns.Add(_GRD_OPTION2_NAME)
            .Columns.Add(_GRD_CY2_NAME)
            .Columns.Add(_GRD_RATE2_NAME)
        End With

        With _Used
            .Columns.Add("Value")
            .Columns.Add("Description")
            Dim dr As DataRow
            dr = .NewRow
            dr.Item("Value") = "C"
            dr.Item("Description") = "C - Pay Comute"
            .Rows.Add(dr)

            dr = .NewRow
            dr.Item("Value") = "D"
            dr.Item("Description") = "D - Deduction (RFU)"
            .Rows.Add(dr)
        End With
        ' The selected Value of qcmbUsed is what SaveData writes into MspProfileUse and what
        ' Setdata reads back.
        qcmbUsed.DataSource = _Used
        qcmbUsed.DisplayMember = "Description"
        qcmbUsed.ValueMember = "Value"

        With _Option
            .Columns.Add("Value")
            .Columns.Add("Description")
            Dim dr As DataRow
            dr = .NewRow
            ' An empty option is a valid choice. VerifyData rejects an option only when the
            ' deduction code in its group is blank.
            dr.Item("Value") = ""
            dr.Item("Description") = ""
            .Rows.Add(dr)

            dr = .NewRow
            dr.Item("Value") = "01"
            dr.Item("Description") = "01"
            .Rows.Add(dr)

            dr = .NewRow
            dr.Item("Value") = "02"
            dr.Item("Description") = "02"
            .Rows.Add(dr)

            dr = .NewRow
            dr.Item("Value") = "03"
            dr.Item("Description") = "03"
            .Rows.Add(dr)

            dr = .NewRow
            dr.Item("Value") = "04"
            dr.Item("Description") = "04"
            .Rows.Add(dr)
        End With
        Return ""
    End Function

    ''' <summary>
    ''' The toolbar and menu handlers share one pattern. The wait cursor doubles as a guard against
    ''' re-entry, so a second click during a running action does nothing. Any exception is
    ''' discarded, and Finally restores the cursor.
    ''' </summary>
    Private Sub tsbSave_Click(sender As Object, e As EventArgs) Handles tsbSave.Click, mnuSave.Click
        'Save the data in the database
        If Me.Cursor <> Cursors.WaitCursor Then
            Try
                Me.Cursor = Cursors.WaitCursor

                ' Read-only mode never saves. DisplayMessage clears the previous status text
                ' before SaveData reports its own result.
                If Me.Mode <> CS.DATA_FORM_MODE.DATA_ACCESS_READ_ONLY Then
                    DisplayMessage("")
                    SaveData()
                End If

            Catch ex As Exception

            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub tsbExit_Click(sender As Object, e As EventArgs) Handles tsbExit.Click, mnuExit.Click
        'exit the screen (close the form)
        If Me.Cursor <> Cursors.WaitCursor Then
            Try
                Me.Cursor = Cursors.WaitCursor
                ' Closing runs FormClosing, which may prompt about unsaved changes and cancel the
                ' close.
                Me.Close()
            Catch ex As Exception

            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub tsbClear_Click(sender As Object, e As EventArgs) Handles tsbClear.Click, mnuClear.Click
        'clear the screen for data entry
        If Me.Cursor <> Cursors.WaitCursor Then
            Try
                Me.Cursor = Cursors.WaitCursor
                ClearScreen()
            Catch ex As Exception

            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The confirmation comes before the wait cursor is set. The delete flag is reset right after
    ''' SaveData, and because SaveData catches its own exceptions the reset is always reached.
    ''' </summary>
    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles tsbDelete.Click, mnuDelete.Click
        'delete the current record from the database
        If Me.Cursor <> Cursors.WaitCursor Then
            Try
                If MessageBox.Show("Are you sure you want to delete this record?", TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                End If

                Me.Cursor = Cursors.WaitCursor
                _boofromDelete = True
                SaveData()
                _boofromDelete = False
            Catch ex As Exception

            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    ''' <summary>
    ''' In edit or add mode with unsaved changes the user is asked before leaving the record, and
    ''' answering No keeps the current record. _FormLoading is held during the move so the selection
    ''' handler ignores the programmatic change to cboSiblings.
    ''' </summary>
    Private Sub tsbFirst_Click(sender As Object, e As EventArgs) Handles tsbFirst.Click, mnuFirst.Click
        'Moves to the first record in the master file
        If Me.Cursor <> Cursors.WaitCursor Then
            Try
                Me.Cursor = Cursors.WaitCursor
                'Check if the data has changed
                If Me.Mode = CS.DATA_FORM_MODE.MODE_EDIT OrElse Me.Mode = CS.DATA_FORM_MODE.MODE_ADD Then
                    If Me.Dirty AndAlso
                       MsgBox("The data on the form has been changed." + ChrW(13) + ChrW(10) + "Do you wish to abandon your change?",
                                                              MsgBoxStyle.YesNo, _MyTitle) =
                                                              MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If

                'Go To First Record
                _FormLoading = True
                ' The main form moves its master file grid and returns the new key. A blank result
                ' leaves the form as it is; otherwise SetDropDowns reloads, and through
                ' GetComplicatedMasterFileRecord it also refreshes the navigation buttons.
                Dim varNewValue As String = _mainForm.GoToFirstRow(1)
                If Not varNewValue.Trim = "" Then
                    SetDropDowns(varNewValue)
                End If

            Catch ex As Exception

            Finally
                Me.Cursor = Cursors.Default
                _FormLoading = False
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same flow as tsbFirst_Click, moving one row back through the main form.
    ''' </summary>
    Private Sub tsbPrevious_Click(sender As Object, e As EventArgs) Handles tsbPrevious.Click, mnuPrevious.Click
        'Moves to the previous record in the master file
        If Me.Cursor <> Cursors.WaitCursor Then
            Try
                Me.Cursor = Cursors.WaitCursor
                'Check if the data has changed
                If Me.Mode = CS.DATA_FORM_MODE.MODE_EDIT OrElse Me.Mode = CS.DATA_FORM_MODE.MODE_ADD Then
                    If Me.Dirty AndAlso
                       MsgBox("The data on the form has been changed." + ChrW(13) + ChrW(10) + "Do you wish to abandon your change?",
                                                              MsgBoxStyle.YesNo, _MyTitle) =
                                                              MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If

                'Go To Previous Record
                _FormLoading = True
                Dim varNewValue As String = _mainForm.GoToPreviousRow(1)
                If Not varNewValue.Trim = "" Then
                    SetDropDowns(varNewValue)
                End If

            Catch ex As Exception

            Finally
                Me.Cursor = Cursors.Default
                _FormLoading = False
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same flow as tsbFirst_Click, moving one row forward through the main form.
    ''' </summary>
    Private Sub tsbNext_Click(sender As Object, e As EventArgs) Handles tsbNext.Click, mnuNext.Click
        'Moves to the next record in the master file
        If Me.Cursor <> Cursors.WaitCursor Then
            Try
                Me.Cursor = Cursors.WaitCursor
                'Check if the data has changed
                If Me.Mode = CS.DATA_FORM_MODE.MODE_EDIT OrElse Me.Mode = CS.DATA_FORM_MODE.MODE_ADD Then
                    If Me.Dirty AndAlso
                       MsgBox("The data on the form has been changed." + ChrW(13) + ChrW(10) + "Do you wish to abandon your change?",
                                                              MsgBoxStyle.YesNo, _MyTitle) =
                                                              MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If

                'Go To Next Record
                _FormLoading = True
                Dim varNewValue As String = _mainForm.GoToNextRow(1)

                If Not varNewValue.Trim = "" Then
                    SetDropDowns(varNewValue)
                End If


            Catch ex As Exception

            Finally
                Me.Cursor = Cursors.Default
                _FormLoading = False
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Same flow as tsbFirst_Click, moving to the main form's last row.
    ''' </summary>
    Private Sub tsbLast_Click(sender As Object, e As EventArgs) Handles tsbLast.Click, mnuLast.Click
        'Moves to the last record in the master file
        If Me.Cursor <> Cursors.WaitCursor Then
            Try
                Me.Cursor = Cursors.WaitCursor
                'Check if the data has changed
                If Me.Mode = CS.DATA_FORM_MODE.MODE_EDIT OrElse Me.Mode = CS.DATA_FORM_MODE.MODE_ADD Then
                    If Me.Dirty AndAlso
                       MsgBox("The data on the form has been changed." + ChrW(13) + ChrW(10) + "Do you wish to abandon your change?",
                                                              MsgBoxStyle.YesNo, _MyTitle) =
                                                              MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If

                'Go To Last Record
                _FormLoading = True
                Dim varNewValue As String = _mainForm.GoToLastRow(1)
                If Not varNewValue.Trim = "" Then
                    SetDropDowns(varNewValue)
                End If

            Catch ex As Exception

            Finally
                Me.Cursor = Cursors.Default
                _FormLoading = False

            End Try
        End If
    End Sub

    Private Sub tsbPrintScreen_Click(sender As Object, e As EventArgs) Handles tsbPrintScreen.Click, mnuPrintScreen.Click
        'print this screen
        If Me.Cursor <> Cursors.WaitCursor Then
            Try
                Me.Cursor = Cursors.WaitCursor

                TELTANORFormPrinter.PrintForm(Me, True, True)

            Catch ex As Exception

            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Handles the user picking another profile in cboSiblings. It does nothing while _FormLoading
    ''' is set or in add mode; otherwise it moves the main form's grid to the chosen key and loads
    ''' that record.
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(sender As Object, e As EventArgs)
        If Me.Cursor <> Cursors.WaitCursor Then
            Try
                If _FormLoading = True Then Exit Sub
                Me.Cursor = Cursors.WaitCursor
                ' Add mode leaves here, and Finally still restores the cursor.
                If Me.Mode = CS.DATA_FORM_MODE.MODE_ADD Then Exit Sub

                If Me.Mode = CS.DATA_FORM_MODE.MODE_EDIT OrElse Me.Mode = CS.DATA_FORM_MODE.MODE_ADD Then
                    If Me.Dirty AndAlso
                          MsgBox("The data on the form has been changed." + ChrW(13) + ChrW(10) + "Do you wish to abandon your change?",
                                 MsgBoxStyle.YesNo, _MyTitle) =
                          MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If

                ' The main grid moves first because GetComplicatedMasterFileRecord builds its key
                ' from the main grid's current row.
                _mainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString)
                SetDropDowns(cboSiblings.SelectedValue.ToString)
            Catch ex As Exception

            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loading sequence shared by Load, navigation and sibling selection. It selects the key in
    ''' cboSiblings, resets the grid to ten blank rows so no cells from the previous record remain,
    ''' then fetches and displays the record.
    ''' </summary>
    Private Function SetDropDowns(holdValue As String) As String
        cboSiblings.SelectedValue = holdValue
        LoadBlankGrid()
        GetComplicatedMasterFileRecord()
        Return ""
    End Function

    ''' <summary>
    ''' Errors while saving settings are caught here, so they do not stop the form from closing.
    ''' </summary>
    Private Sub SaveSettings()
        Try
            'Save the grid settings
            SaveGridSettings(qgrdStatDeds, True, True, True, "qgrdStatDeds")

            SaveFormSettings(Me, "")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LoadSettings()
        Try
            ' Restores the saved size and position; failures are ignored so the form still opens.
            LoadFormSettings(Me, 635, 542, "")
        Catch ex As Exception

        End Try
    End Sub

#Region "Implementation of _IComplicatedMasterFile Interface"

#Region "Save the data - Implentation of Interface Method"

    ''' <summary>
    ''' Returns False when the form is read-only, the data is invalid, an added key already exists,
    ''' the server save fails or any exception occurs. It returns True after a successful add,
    ''' update or delete. A delete skips verification, so the profiles are built from whatever the
    ''' strHold arrays last held.
    ''' </summary>
    Private Function SaveData() As Object Implements _IComplicatedMasterFile.Save
        Dim intcount As Integer
        Dim intcount2 As Integer

        Try
            'If we're not in an edit/add mode, nothing to save so exit
            If Me.Mode = CS.DATA_FORM_MODE.DATA_ACCESS_READ_ONLY Then
                Return False
            End If

            'Check if the data is ok and matches the verify subroutine

            If Not _boofromDelete Then

                If Not VerifyData() Then
                    Return False
                End If

            End If

            If Me.Mode = CS.DATA_FORM_MODE.MODE_ADD Then
                ' Key layout is '00', then the profile name padded to six characters, then '01';
                ' name 'ABC' gives '00ABC   01'. PadRight does not cut a longer name.
                Dim strCompleteKey As String = "00" + txtName.Text.PadRight(6, " ") + "01"
                If DoesRecordExist(strCompleteKey) = True Then
                    DisplayMessage("This record already exists")
                    Me.Cursor = Cursors.Default
                    Return False
                End If
            End If

            ' Only slots 0 and 1 are filled. Each holds ten entries, so the first profile takes
            ' strHold entries 0-9 and the second takes entries 10-19.
            ReDim _StatDedProfiles(2)

            Dim strRecord As String = ""

            For intcount = 0 To 2 - 1
                With _StatDedProfiles(intcount)
                    .MspDiNo = "00"
                    .MspName = qtxtDesc.Text
                    .MspProfile = txtName.Text
                    .MspProfileUse = qcmbUsed.SelectedValue.ToString
                    ' Sequence numbers '01' and '02' distinguish the two profile slices stored
                    ' under one key.
                    .MspSeqNo = (intcount + 1).ToString.PadLeft(2, "0")

                    ReDim .MspCycle(10)
                    ReDim .MspOption(10)
                    ReDim .MspStaDedCode(10)
                    ReDim .MspRate(10)

                    For intcount2 = 0 To 10 - 1
                        ' Worked example: intcount 1 with intcount2 3 reads strHold index 13, the
                        ' fourth entry of the second profile. Entries that VerifyData did not fill
                        ' are Nothing for the strings and 0 for the rate.
                        .MspStaDedCode(intcount2) = strHoldStaDed(intcount * 10 + intcount2)
                        .MspOption(intcount2) = strHoldOpt(intcount * 10 + intcount2)
                        .MspCycle(intcount2) = strHoldCY(intcount * 10 + intcount2)
                        .MspRate(intcount2) = strHoldRate(intcount * 10 + intcount2)
                    Next intcount2

                    ' Both slices are concatenated in order, matching how
                    ' GetComplicatedMasterFileRecord cuts a fetched record back into two
                    ' fixed-size pieces.
                    strRecord = strRecord + .AsString(_MySocketProxy.ServerDataType)

                End With
            Next

            Dim mf As MFOption
            If Me.Mode = CS.DATA_FORM_MODE.MODE_ADD Then
                mf = MFOption.MF_OPTION_ADD
            Else
                mf = MFOption.MF_OPTION_UPDATE
            End If

            ' Delete overrides the add/update choice made above.
            If _boofromDelete Then
                mf = MFOption.MF_OPTION_DELETE
            End If

            'Build our class used to save the record
            Dim _rcSendRecord As New ComplexMasterFileData
            With _rcSendRecord
                ' Pads the master file ID to four characters, and district and year to two with
                ' leading zeros. MFKey uses the same layout as the key checked by DoesRecordExist.
                .mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, CChar(" "))
                .mstrDistrict = UserDiNo.PadLeft(2, CChar("0"))
                .mstrFY = UserYear.PadLeft(2, CChar("0"))
                .code = txtName.Text
                .MFKey = "00" + txtName.Text.PadRight(6, " ") + "01"
                .mstrRecordToSave = strRecord
            End With

            'Save the record.  It returns False if the save failed
            If _rcSendRecord.SaveRecord(mf, MasterFile, Me) = False Then
                Me.Cursor = Cursors.Default
                Return False
            End If

            'if we get here we did a successful save.  Now show them the appropriate message (add or update)
            'then reset Dirty flag
            If Me.Mode = CS.DATA_FORM_MODE.MODE_ADD Then
                DisplayMessage("Add complete.")
            ElseIf _boofromDelete Then
                DisplayMessage("Delete complete.")
            Else
                DisplayMessage("Update complete.")
            End If
            ' Clearing Dirty through the property also clears the status-strip marker.
            Me.Dirty = False
            Me.Cursor = Cursors.Default
            Return True
        Catch ex As Exception
            DisplayMessage("The record was not saved.")
            Me.Cursor = Cursors.Default
            Return False
        End Try
    End Function

#End Region

#Region "Verify the data - Implementation of Interface Method"
    ''' <summary>
    ''' Pending edits are validated first so that values still being typed reach the grid. The check
    ''' then requires a name and a description, and walks all ten grid rows and both groups. A group
    ''' with a code is copied into the next free strHold slot, so blanks are squeezed out: codes
    ''' only in row 0 group 2 and row 2 group 1 become entries 0 and 1. Any exception, such as CDbl
    ''' failing on the rate text, returns False.
    ''' </summary>
    Private Function VerifyData(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        'Verify the data to ensure it's valid.  We'll do any master level checks here
        'like if everything is filled, etc.
        Me.ValidateChildren()
        Try
            'first check if everything is filled appropriately
            'Check that all the required fields are filled in


            'Profile Name - 6 characters
            If txtName.Text = "" Then
                DisplayMessage("Profile Name is required")
                txtName.Focus()
                Return False
            End If

            'Description
            If qtxtDesc.Text = "" Then
                DisplayMessage("Description is required")
                qtxtDesc.Focus()
                Return False
            End If

            Dim intcount As Integer
            Dim intcount2 As Integer = 0

            ' The arrays are reset on every run, so entries from an earlier verify do not survive
            ' when fewer codes are entered now.
            ReDim strHoldStaDed(20)
            ReDim strHoldOpt(20)
            ReDim strHoldCY(20)
            ReDim strHoldRate(20)

            For intcount = 0 To 10 - 1
                With qgrdStatDeds
                    'Get the statutory deduction field.  If this is blank, all fields in this row should be blank
                    If .Item(_GRD_STAT_DED1, intcount).Value.ToString = "" Then
                        ' With the code blank, any non-blank option, cycle or rate fails and moves
                        ' the current cell to that code. Bound blank cells hold DBNull, whose
                        ' ToString is the empty string, so cells that were never touched pass.
                        If .Item(_GRD_OPTION1, intcount).Value.ToString <> "" Then
                            DisplayMessage("Statutory Deduction is required")
                            qgrdStatDeds.CurrentCell = .Item(_GRD_STAT_DED1, intcount)
                            Return False
                        ElseIf .Item(_GRD_CY1, intcount).Value.ToString <> "" Then
                            DisplayMessage("Statutory Deduction is required")
                            qgrdStatDeds.CurrentCell = .Item(_GRD_STAT_DED1, intcount)
                            Return False

                        ElseIf .Item(_GRD_RATE1, intcount).Value.ToString <> "" Then
                            DisplayMessage("Statutory Deduction is required")
                            qgrdStatDeds.CurrentCell = .Item(_GRD_STAT_DED1, intcount)
                            Return False
                        End If
                    Else 'there's a statutory deduction so keep the row's data
                        strHoldStaDed(intcount2) = .Item(_GRD_STAT_DED1, intcount).Value.ToString
                        strHoldOpt(intcount2) = .Item(_GRD_OPTION1, intcount).Value.ToString
                        strHoldCY(intcount2) = .Item(_GRD_CY1, intcount).Value.ToString
                        If .Item(_GRD_RATE1, intcount).Value.ToString = "" Then
                            ' An empty rate is stored as 0.
                            strHoldRate(intcount2) = 0
                        Else
                            strHoldRate(intcount2) = CDbl(.Item(_GRD_RATE1, intcount).Value.ToString)
                        End If
                        intcount2 = intcount2 + 1
                    End If

                    If .Item(_GRD_STAT_DED2, intcount).Value.ToString = "" Then
                        If .Item(_GRD_OPTION2, intcount).Value.ToString <> "" Then
                            DisplayMessage("Statutory Deduction is required")
                            qgrdStatDeds.CurrentCell = .Item(_GRD_STAT_DED2, intcount)
                            Return False
                        ElseIf .Item(_GRD_CY2, intcount).Value.ToString <> "" Then
                            DisplayMessage("Statutory Deduction is required")
                            qgrdStatDeds.CurrentCell = .Item(_GRD_STAT_DED2, intcount)
                            Return False

                        ElseIf .Item(_GRD_RATE2, intcount).Value.ToString <> "" Then
                            DisplayMessage("Statutory Deduction is required")
                            qgrdStatDeds.CurrentCell = .Item(_GRD_STAT_DED2, intcount)
                            Return False
                        End If
                    Else 'there's a statutory deduction so keep the row's data
                        strHoldStaDed(intcount2) = .Item(_GRD_STAT_DED2, intcount).Value.ToString
                        strHoldOpt(intcount2) = .Item(_GRD_OPTION2, intcount).Value.ToString
                        strHoldCY(intcount2) = .Item(_GRD_CY2, intcount).Value.ToString
                        If .Item(_GRD_RATE2, intcount).Value.ToString = "" Then
                            strHoldRate(intcount2) = 0
                        Else
                            strHoldRate(intcount2) = CDbl(.Item(_GRD_RATE2, intcount).Value.ToString)
                        End If
                        intcount2 = intcount2 + 1
                    End If

                End With
            Next intcount

        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
#End Region

#End Region


#Region "Clear Data"
    'clear the screen.  Used when adding data
    Private Sub ClearScreen()
        ' Works only on the form's top-level Controls, so controls inside containers and the grid
        ' rows are not cleared. Text boxes other than txtFY are emptied and check boxes unchecked.
        ' Each combo box is tried with '', then ' ', then '0' until one of them is accepted as its
        ' SelectedValue.
        Try
            For Each con As Control In Me.Controls
                Dim ctlTypeName As String = TypeName(con)
                Select Case ctlTypeName
                    Case "TELTANORTextBox"
                        If con.Name = "txtFY" Then
                        Else
                            con.Text = ""
                        End If
                    Case "TELTANORComboBox"
                        Dim qcbo As TELTANORComboBox = CType(con, TELTANORComboBox)
                        Try
                            qcbo.SelectedValue = ""
                        Catch ex As Exception
                        End Try
                        If (qcbo.SelectedValue Is Nothing) Then
                            Try
                                qcbo.SelectedValue = " "
                            Catch ex As Exception
                            End Try
                            If (qcbo.SelectedValue Is Nothing) Then
                                Try
                                    qcbo.SelectedValue = "0"
                                Catch ex As Exception
                                End Try
                            End If
                        End If
                    Case "TELTANORCheckBox"
                        Dim chk As TELTANORCheckBox = CType(con, TELTANORCheckBox)
                        chk.Checked = False
                End Select
            Next
        Catch ex As Exception
        End Try
    End Sub
#End Region


    ''' <summary>
    ''' Switches toolbar, menu and field availability for the current mode. Modes other than the
    ''' three handled here leave everything as it is.
    ''' </summary>
    Private Sub EnableDisableFields()
        Dim con As Control
        Try
            'if no record exists to display, disable all the textboxes and 
            '       comboboxes and checkboxes so none can be modified.  Disable the save
            '       and delete options.  Enable all else
            'If we are adding a record, enable all textboxes, comboboxes and checkboxes
            '       enable the save and clear options
            '       disable delete and audit info
            'if we are updating a record, enable all textboxes, combos and checkboxes
            '       except the key field
            '       enable the save, clear and delete options
            Select Case Me.Mode
                ' Add mode hides the audit info and disables delete and all navigation.
                Case TELTANOREnumerations.DATA_FORM_MODE.MODE_ADD

                    tslAudit.Visible = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False

                    'disable advanced menu options
                    mnuFirst.Enabled = False
                    tsbFirst.Enabled = False
                    mnuPrevious.Enabled = False
                    tsbPrevious.Enabled = False
                    mnuNext.Enabled = False
                    tsbNext.Enabled = False
                    mnuLast.Enabled = False
                    tsbLast.Enabled = False

                    'Enable various Toolbar Buttons and Menu Items
                    mnuClear.Enabled = True
                    tsbClear.Enabled = True

                    'Enable Various Controls
                    txtName.Enabled = True
                    qtxtDesc.Enabled = True

                ' Edit mode disables Clear and locks txtName, which forms part of the master file
                ' key. The navigation buttons follow the main form's position, so First/Previous
                ' are off on the first row and Next/Last are off on the last.
                Case TELTANOREnumerations.DATA_FORM_MODE.MODE_EDIT

                    'Disable various Toolbar Buttons and Menu Items
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False

                    'Enable/Disable Advanced Menu Options
                    mnuFirst.Enabled = Not _mainForm.OnFirstRow() 'This is to not go past the first or last records
                    tsbFirst.Enabled = Not _mainForm.OnFirstRow()
                    mnuPrevious.Enabled = Not _mainForm.OnFirstRow()
                    tsbPrevious.Enabled = Not _mainForm.OnFirstRow()
                    mnuNext.Enabled = Not _mainForm.OnLastRow()
                    tsbNext.Enabled = Not _mainForm.OnLastRow()
                    mnuLast.Enabled = Not _mainForm.OnLastRow()
                    tsbLast.Enabled = Not _mainForm.OnLastRow()

                    'Disable the key control
                    txtName.Enabled = False
                    qtxtDesc.Enabled = True

                Case TELTANOREnumerations.DATA_FORM_MODE.DATA_ACCESS_READ_ONLY

                    'Disable various Toolbar Buttons and Menu Items
                    mnuSave.Enabled = False
                    tsbSave.Enabled = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False

                    'Enable/Disable Advanced Menu Options
                    mnuFirst.Enabled = Not _mainForm.OnFirstRow() 'This is to not go past the first or last records
                    tsbFirst.Enabled = Not _mainForm.OnFirstRow()
                    mnuPrevious.Enabled = Not _mainForm.OnFirstRow()
                    tsbPrevious.Enabled = Not _mainForm.OnFirstRow()
                    mnuNext.Enabled = Not _mainForm.OnLastRow()
                    tsbNext.Enabled = Not _mainForm.OnLastRow()
                    mnuLast.Enabled = Not _mainForm.OnLastRow()
                    tsbLast.Enabled = Not _mainForm.OnLastRow()

                    'Disable various Controls
                    For Each con In Me.Controls
                        If TypeOf (con) Is ToolStrip Then ' we don't want to disable the toolstrip or the menustrip
                        ElseIf TypeOf (con) Is MenuStrip Then
                        Else
                            con.Enabled = False
                        End If
                    Next

                    ' Every top-level control except the tool and menu strips has just been
                    ' disabled. The grid is turned back on with editing off, and cboSiblings stays
                    ' usable.
                    qgrdStatDeds.Enabled = True
                    qgrdStatDeds.Editable = False

                    cboSiblings.Enabled = True


            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the mode in the status strip and clears Dirty for read-only mode. The panel update is
    ''' skipped quietly when the status strip manager does not exist.
    ''' </summary>
    Private Sub SetFormMode(datamode As CS.DATA_FORM_MODE)
        Try
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception
        End Try
        If datamode = CS.DATA_FORM_MODE.DATA_ACCESS_READ_ONLY Then Dirty = False
    End Sub

    Private Sub SetUpStatusStrips()
        'create a new StatusStripManager and pass it the form
        _SSManager = New TELTANORStatusStripManager(Me)

        'setup the status strips.  There are 2 - an upper one that holds the
        'record position as well as the current data access mode, and a lower one
        'that displays messages (kind of like a messagebox).
        _SSManager.SetUpStatusStrips(False, True, True, False, True, True, True, True, True,
                                      TELTANOREnumerations.TELTANORStatusStripMode.STATUSSTRIP_Standard, _Mode)

        'IMPORTANT!  YOU MUST BRING THE STATUS STRIP CONTROL TO
        'THE FRONT OF THE Z ORDER!!!  OTHERWISE, YOU'LL LOSE THE CONTROL
        'OVER IT (SO YOU CAN'T UPDATE THE POSITION, ACCESS MODE, MESSAGE, ETC.)
        ssStatus.BringToFront()

        'set the form caption to include the title that was passed in, the
        'current year and district and the name of the application
        SetupFormCaption(Me, _MyTitle, UserDiNo + " - " + CurrentDistRecord.Name)
    End Sub


    ''' <summary>
    ''' The menu item and the toolbar button of each action get the same icon. The tooltips show the
    ''' keyboard shortcuts.
    ''' </summary>
    Private Sub SetupIcons()
        'Set the main form icon
        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")

        'set up the toolstrip buttons
        mnuSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.ToolTipText = "Save - [F9]"

        mnuExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        tsbExit.ToolTipText = "Close/Cancel - [F12]"
        tsbExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap

        mnuClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        tsbClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap

        mnuDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap

        mnuFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap
        tsbFirst.ToolTipText = "First - [Shift + F5]"
        tsbFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap

        mnuNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap
        tsbNext.ToolTipText = "Next - [F5]"
        tsbNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap

        mnuPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        tsbPrevious.ToolTipText = "Previous - [F6]"
        tsbPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap

        mnuLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap
        tsbLast.ToolTipText = "Last - [Shift + F6]"
        tsbLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap

        mnuPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap

    End Sub

    ''' <summary>
    ''' Joins the audit ID, the date and the formatted time with hyphens. The time is padded to
    ''' eight digits first, so 93015 becomes '00093015'. Any failure returns an empty string.
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Integer) As String
        Dim retVal As String = ""
        Try
            retVal = strID.Trim + "-" + getMMDDYYYYDateFromDate(strDate) + "-" + GetTimeFormatted(CStr(strTime).PadLeft(8, CChar("0")))
        Catch ex As Exception

        End Try
        Return retVal
    End Function

    ''' <summary>
    ''' All status messages go to tslStatus; nothing is shown before it exists.
    ''' </summary>
    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            If (tslStatus Is Nothing) Then Exit Sub

            tslStatus.Text = pstrMessage

        Catch ex As Exception

        End Try
    End Sub


#Region "Get Data"

    'In this routine, we're going to get the data from the database and
    'load it onto the form
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        ' Fetches the record for the main form's current row and shows it. The key comes from
        ' column 0 of that row, or from txtName when the cell is Nothing, in the same '00' + six +
        ' '01' layout that SaveData uses. EnableDisableFields runs afterwards whatever the
        ' outcome.
        Try

            'Record request
            Dim rc As New RecordCall

            ' Empties the form's code lookup. The grid's code combos keep the copies that
            ' BuildGrid made, so their lists are unaffected.
            _StatDedCodes.Rows.Clear()

            'Initialize the array to make sure it's empty.  We'll populate later
            ReDim _StatDedProfiles(2)

            Dim varReturn As String

            With rc
                .District = UserDiNo
                .FY = UserYear
                If Not IsNothing(_mainForm.qgrdMasterFileData.GetCellValue(0, _mainForm.qgrdMasterFileData.GetCurrentRow)) Then
                    .MFKey = "00" + _mainForm.qgrdMasterFileData.GetCellValue(0, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString.PadRight(6, " ") + "01"
                Else
                    .MFKey = ""
                    .MFKey = "00" + txtName.Text.PadRight(6, " ") + "01"
                End If
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            varReturn = CallForMasterfileRecord(rc, MFOption.MF_OPTION_GET)

            ' Only the result '03' is parsed. Any other result shows 'Server did not respond' and
            ' leaves the freshly ReDim'd profiles empty.
            If varReturn = "03" Then
                Try
                    For intCount = 0 To 2 - 1
                        ' The fetched record is cut into two equal slices of GetSize characters:
                        ' with a size of N, the first profile is characters 0 to N-1 and the
                        ' second is N to 2N-1. A record too short for the second slice throws,
                        ' keeping the first profile and leaving the second empty.
                        _StatDedProfiles(intCount) = _StatDedProfiles(intCount).FromString(_LastMFRecord.Substring(intCount * M_STA_DED_PROFLE.GetSize(_MySocketProxy.ServerDataType),
                                                                                                                  M_STA_DED_PROFLE.GetSize(_MySocketProxy.ServerDataType)),
                                                                            _MySocketProxy.ServerDataType)
                    Next

                Catch ex As Exception
                    'A data parsing error occured, just means the record is empty and user needs to add data
                End Try
            ElseIf varReturn = "04" Then
                DisplayMessage("Server did not respond")
            Else
                DisplayMessage("Server did not respond")
            End If


            ' Setdata runs only when the first profile has a name. An empty or unparsed record
            ' leaves the grid as it was.
            If Not IsNothing(_StatDedProfiles(0).MspName) Then Setdata(Nothing)

        Catch ex As Exception
        End Try
        EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Asks the server for the given key. It returns True only when a profile parses from the reply
    ''' and has a name; any other result or any exception gives False.
    ''' </summary>
    Public Function DoesRecordExist(key As String) As Boolean
        Try
            Dim rc As New RecordCall
            Dim varSD_profile As M_STA_DED_PROFLE
            With rc
                .District = UserDiNo
                .FY = UserYear
                .MFKey = key
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            Dim varReturn As String = CallForMasterfileRecord(rc, MFOption.MF_OPTION_GET,
                                                              True, 0, 0)
            If varReturn = "03" Then
                Try
                    varSD_profile = New M_STA_DED_PROFLE

                    varSD_profile = varSD_profile.FromString(_LastMFRecord.Substring(0, M_STA_DED_PROFLE.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)

                Catch ex As Exception
                    'A data parsing error occured, just means the record is empty and user needs to add data
                End Try
            End If

            If Not IsNothing(varSD_profile.MspName) Then
                Return True
            Else : Return False
            End If
        Catch
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Fills cboSiblings from fixed-width strings. Characters 1-30 hold the description and 31-60
    ''' the key, so the combo shows 'description - key' and returns the trimmed key as its value.
    ''' _FormLoading is set throughout so the selection handler ignores the rebinding.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings

        Dim intCount As Integer
        Dim objRow As DataRow
        Dim strTemp As String

        Try
            _FormLoading = True
            ' A new table is made on each call, so siblings from an earlier load are dropped.
            _Siblings = New DataTable
            With _Siblings
                .Clear()
                .Columns.Add("Key", Type.GetType("System.String"))
                .Columns.Add("Description", Type.GetType("System.String"))

                For intCount = 0 To UBound(pstrSibs)
                    strTemp = pstrSibs(intCount)
                    objRow = .NewRow
                    objRow("Key") = RTrim(Mid(strTemp, 31, 30))
                    objRow("Description") = RTrim(Mid(strTemp, 1, 30)) + " - " + RTrim(Mid(strTemp, 31, 30))
                    .Rows.Add(objRow)
                Next intCount
            End With

            With cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    ' Preselects the current row's key from column 1 of the main grid; a missing
                    ' cell or an unknown key is ignored.
                    .SelectedValue = _mainForm.qgrdMasterFileData.GetCellValue(1, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim
                Catch ex As Exception
                End Try
            End With
        Catch ex As Exception

        Finally
            _FormLoading = False
        End Try

    End Sub
#End Region


    Public Sub RemoveARecord(pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord
    End Sub

    'SetData puts the data from the database into the appropriate fields
    Public Sub Setdata(pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        ' Grid cells are filled in reading order, two entries per row. intCount2 steps through the
        ' column offsets 0 and 4, and intCount moves to the next row after every second entry.
        ' Three codes A, B, C give A in row 0 group 1, B in row 0 group 2 and C in row 1 group 1.
        ' The second profile continues where the first stopped, matching the order that VerifyData
        ' packs.
        Try
            _FormLoading = True
            _DDLoading = True


            Dim SDP As M_STA_DED_PROFLE

            'varData isn't used but it's needed as we've implemented an interface
            'In the code below, remember the record starts in position 0.  The
            'string starts at 1.  So if there are 5 characters in the key, it'll
            'be "txt1, txt2, txt3, txt4, txt5, not txt0, txt1, txt2, etc.
            'We also need to account for the 2 zeroes that begin the master file key

            SDP = _StatDedProfiles(0)

            ' In add mode, txtName and the audit label are left unchanged.
            If Me.Mode <> CS.DATA_FORM_MODE.MODE_ADD Then
                txtName.Text = SDP.MspProfile
                tslAudit.Text = CreateAuditInfo(SDP.MspAuditId, SDP.MspAuditDate, SDP.MspAuditTime)
            End If

            ' Profile use and description come from the first slice; SaveData writes the same
            ' values into both slices.
            qcmbUsed.SelectedValue = SDP.MspProfileUse
            qtxtDesc.Text = SDP.MspName

            Dim intCount As Integer
            Dim intCount2 As Integer
            Dim intCount3 As Integer

            intCount = 0
            intCount2 = 0

            For intCount3 = 0 To 2 - 1
                With _StatDedProfiles(intCount3)
                    Dim intcount4 As Integer
                    For intcount4 = 0 To 10 - 1
                        ' Blank codes are skipped. VB's <> treats Nothing as an empty string, so
                        ' unset entries are skipped too.
                        If .MspStaDedCode(intcount4) <> "" Then
                            Dim strNewCombo As String = "Value = '" & Trim(.MspStaDedCode(intcount4)) & "'"
                            ' Takes the lookup copy of the code column being filled, column 0 or
                            ' 4. A code missing from that copy gets a 'Not on File' row, so the
                            ' combo has a matching item for the stored value.
                            Dim dt As DataTable = CType(CType(qgrdStatDeds.Columns(intCount2), DataGridViewComboBoxColumn).DataSource, DataTable)
                            If dt.Select(strNewCombo).Length = 0 Then
                                Dim newRow As DataRow = dt.NewRow
                                newRow.Item("Value") = .MspStaDedCode(intcount4)
                                newRow.Item("Description") = "Not on File"
                                newRow.Item("DescriptionCode") = "Not on File (" + .MspStaDedCode(intcount4) + ")"
                                newRow.Item("CodeDescription") = .MspStaDedCode(intcount4) + " - Not on File"
                                dt.Rows.Add(newRow)
                                dt.AcceptChanges()
                            End If
                            qgrdStatDeds.Item(intCount2, intCount).Value = .MspStaDedCode(intcount4)
                            qgrdStatDeds.Item(intCount2 + 1, intCount).Value = .MspOption(intcount4)
                            qgrdStatDeds.Item(intCount2 + 2, intCount).Value = .MspCycle(intcount4)

                            ' Rates are shown with four decimals, so 12.5 becomes '12.5000', the
                            ' same format that CellValidating applies after an edit.
                            qgrdStatDeds.Item(intCount2 + 3, intCount).Value = .MspRate(intcount4).ToString("N4")

                            intCount2 = intCount2 + 4
                            If intCount2 = 8 Then
                                intCount2 = 0
                                intCount = intCount + 1
                            End If
                        End If

                    Next intcount4
                End With
            Next
        Catch ex As Exception

        Finally
            ' Filling cells fires CellValueChanged, which sets _Dirty. Resetting through the
            ' property afterwards leaves a freshly loaded record marked clean.
            Dirty = False
            _FormLoading = False
        End Try

        Try : Me.ValidateChildren()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shared handler for the server timeout notification. It unhooks itself from the event and
    ''' clears the processing flag that all instances share.
    ''' </summary>
    Friend Shared Sub HandleTimeout(sender As Object)
        Try : RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception
        End Try
        _IsProcessing = False
    End Sub

    'Get current choice based button they clicked
    Private Function GetCurrentCode() As String
        ' Concatenates the text of each control named txtName1 to txtName5 that exists on the
        ' form, each padded to four characters; 'AB' and 'C' give 'AB  C   '. Names with no
        ' matching control are skipped, and longer texts are not cut.
        Dim strKey As String = ""
        For intcount = 1 To 5
            Dim ctlName As String = "txtName" & intcount.ToString
            If Me.Controls.ContainsKey(ctlName) Then
                Dim ctl As TELTANORTextBox = CType(Me.Controls.Item(ctlName), TELTANORTextBox)
                strKey = strKey & ctl.Text.PadRight(4, " ")
            End If
        Next intcount
        Return strKey
    End Function

    Private Sub qgrdStatDeds_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles qgrdStatDeds.CellValidating
        ' Commits the edit first. For a rate cell whose money editor holds text, the value is
        ' rewritten with four decimals, so '7.25' is stored as '7.2500'. Other columns pass
        ' through untouched.
        qgrdStatDeds.EndEdit()
        Dim cp As TELTANORMoneyTextBoxEditingControl

        Select Case e.ColumnIndex
            Case _GRD_RATE1, _GRD_RATE2
                cp = CType(CType(sender, TELTANORGridNET).EditingControl, TELTANORMoneyTextBoxEditingControl)
                If Not cp Is Nothing Then
                    If cp.Text <> "" Then
                        qgrdStatDeds.SetCellValue(e.ColumnIndex, e.RowIndex, CDbl(cp.Text).ToString("N4"))
                    End If
                End If
        End Select
    End Sub

    Private Sub qgrdStatDeds_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles qgrdStatDeds.CellValueChanged
        ' These change handlers write the field, not the Dirty property. They therefore bypass the
        ' read-only override and the status-strip marker.
        _Dirty = True
    End Sub

    Private Sub txtName_TextChanged(sender As Object, e As EventArgs) Handles txtName.TextChanged, qtxtDesc.TextChanged
        _Dirty = True
    End Sub

    Private Sub qcmbUsed_SelectedIndexChanged(sender As Object, e As EventArgs) Handles qcmbUsed.SelectedIndexChanged
        _Dirty = True
    End Sub

    Private Sub qgrdStatDeds_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles qgrdStatDeds.EditingControlShowing
        ' Configures the editor for each cell as editing starts. Cycle cells take at most two
        ' alphanumeric characters. Rate cells take up to eight characters, with four decimals, no
        ' negatives and a ceiling of 999.9999. Other columns keep their default editors.
        Select Case qgrdStatDeds.CurrentCell.ColumnIndex
            Case _GRD_CY1, _GRD_CY2
                Dim tb1 As TELTANORTextBoxEditingControl

                tb1 = TryCast(e.Control, TELTANORTextBoxEditingControl)
                tb1.MaxLength = 2
                tb1.ContentSpec = TELTANOREnumerations.TELTANORTextSpec.TextSpec_AlphaNumeric
                tb1.AllowNegativeNumbers = False
            Case _GRD_RATE1, _GRD_RATE2
                Dim tb1 As TELTANORMoneyTextBoxEditingControl

                tb1 = TryCast(e.Control, TELTANORMoneyTextBoxEditingControl)
                tb1.MaxLength = 8
                tb1.MaxAmount = 999.9999

                tb1.AllowNegativeNumbers = False
                tb1.MoneyPrecision = 4
        End Select
    End Sub

    Private Sub qcmdCodeDesc_Click(sender As Object, e As EventArgs) Handles qcmdCodeDesc.Click
        ' Opens frmSPDesc without waiting; this form reads nothing back from it.
        Dim f As New frmSPDesc
        f.Show()
    End Sub

End Class
