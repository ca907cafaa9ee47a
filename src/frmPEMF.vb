' Edits one payroll edit rule: a header (district, rule type, rule ID, name, error class and type,
' disable flag, message) plus a grid of field conditions, each holding a qualifier, an operator
' and three low/high pairs. Load builds the lookup tables, binds the combos and grid, then either
' starts blank or loads the row selected in the main form's master file grid through SetDropDowns,
' GetComplicatedMasterFileRecord, BuildFieldData and Setdata. Save runs Verify, copies the
' controls into _RuleHeader and sends the header plus fixed 68-character condition lines to the
' server. _FormLoading stops the sibling combo from navigating during programmatic changes, _Dirty
' drives the abandon prompts, and Mode decides which controls are usable.
Imports TELTANORSystem.GUI
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures
Imports System.Drawing.Drawing2D
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY

Partial Public Class frmPEMF
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Master file definition for this form; its SecurityID becomes the master file ID sent to the
    ''' server and decides whether the district is fixed to "00".
    ''' </summary>
    Private _MasterFile As CMasterfile
    ''' <summary>
    ''' Setting it also builds the window title as the trimmed description followed by the trimmed
    ''' SecurityID in parentheses, but only when SecurityID is not Nothing.
    ''' </summary>
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal value As CMasterfile)
            _MasterFile = value
            If value.SecurityID IsNot Nothing Then
                Title = Trim(value.Description) + " (" + Trim(value.SecurityID) + ")"
            End If
        End Set
    End Property

    ''' <summary>
    ''' Created in SetUpStatusStrips; until then Dirty and SetFormMode cannot update the status
    ''' strip panels.
    ''' </summary>
    Private _SSManager As TELTANORStatusStripManager

    ''' <summary>
    ''' Add, update or locked; read by nearly every handler to decide prompts, enabled controls and
    ''' the server option used by Save.
    ''' </summary>
    Private _Mode As TELTANOREnumerations.DATA_FORM_MODE
    Friend Property Mode() As TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal value As TELTANOREnumerations.DATA_FORM_MODE)
            _Mode = value
        End Set
    End Property

    Private _Dirty As Boolean
    ''' <summary>
    ''' Unsaved-change flag behind the abandon prompts in closing and navigation. Many change
    ''' handlers set _Dirty directly, which skips the locked-mode override and the status strip
    ''' marker handled here.
    ''' </summary>
    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal value As Boolean)
            Try
                ' A locked form cannot hold changes, so any attempt to mark it dirty is stored as
                ' False.
                If Mode = TELTANOREnumerations.DATA_FORM_MODE.DM_LOCKED Then
                    value = False
                End If
                _Dirty = value

                ' The "*" marker is shown only when the status strip manager exists and has a
                ' DirtyPanel item; any error here is swallowed so setting the flag never throws.
                If _SSManager Is Nothing = False AndAlso _SSManager.UpperStatusStrip.Items("DirtyPanel") Is Nothing = False Then
                    If _Dirty = True Then
                        _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                    Else
                        _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                    End If
                End If
            Catch ex As System.Exception

            End Try

        End Set
    End Property

    Private _MyTitle As String
    ''' <summary>
    ''' Used as the caption of the abandon-change message boxes and passed to SetupFormCaption.
    ''' </summary>
    Public Property Title() As String
        Get
            Return _MyTitle
        End Get
        Set(ByVal value As String)
            _MyTitle = value
        End Set
    End Property

    ''' <summary>
    ''' Shared across all instances of this form; HandleTimeout clears it when the server reports a
    ''' timeout.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSocketProxy

    ''' <summary>
    ''' True while code, not the user, moves the sibling combo or fills controls;
    ''' cboSiblings_SelectedIndexChanged exits while it is set so it does not load a record a second
    ''' time.
    ''' </summary>
    Private _FormLoading As Boolean = False
    Private _DDLoading As Boolean = False

    ''' <summary>
    ''' In add mode, True means open with an empty grid instead of loading the main form's current
    ''' record.
    ''' </summary>
    Private _ModeAddNoPreload As Boolean = False
    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return _ModeAddNoPreload

        End Get
        Set(ByVal value As Boolean)
            _ModeAddNoPreload = value
        End Set
    End Property

    Private _InitialRow As Integer
    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow

        End Get
        Set(ByVal value As Integer)
            _InitialRow = value
        End Set
    End Property

    ''' <summary>
    ''' Header of the record on screen; reset to Nothing before each fetch, filled from the server
    ''' string and then overwritten from the controls in Save.
    ''' </summary>
    Private _RuleHeader As D_RULE_HEADER = Nothing
    Private _LastVerifyError As String = ""

    Private _Siblings As DataTable
    ''' <summary>
    ''' Bound to the grid; its column names match the grid's DataPropertyName values so each cell
    ''' maps to one piece of a 68-character condition line.
    ''' </summary>
    Private _EditRuleData As New DataTable("_EditRuleData")
    Private _Districts As New DataTable("_Districts")
    Private _Fields As New DataTable("_Fields")
    Private _Q As New DataTable("_Q")
    ''' <summary>
    ''' Operator choices for the Op column: blank, GE, GT, LE or LT.
    ''' </summary>
    Private _Op As New DataTable("_Op")
    Private _RuleType As New DataTable("_RuleType")
    Private _CurrentFormat As String = ""

    ''' <summary>
    ''' Column indexes must follow the order BuildGrid adds columns, because cells are read by index
    ''' in Save, Verify and the grid events; LOW1 through HIGH3 must also stay consecutive for the
    ''' For j loops in Verify.
    ''' </summary>
    Private Const _GRD_FIELD As Integer = 0
    Private Const _GRD_Q As Integer = 1
    Private Const _GRD_OP As Integer = 2
    Private Const _GRD_LOW1 As Integer = 3
    Private Const _GRD_HIGH1 As Integer = 4
    Private Const _GRD_LOW2 As Integer = 5
    Private Const _GRD_HIGH2 As Integer = 6
    Private Const _GRD_LOW3 As Integer = 7
    Private Const _GRD_HIGH3 As Integer = 8
    ''' <summary>
    ''' Column names used both for the grid columns and for the _EditRuleData columns, linking the
    ''' two through DataPropertyName.
    ''' </summary>
    Private Const _GRD_FIELD_NAME As String = "Field"
    Private Const _GRD_Q_NAME As String = "Q"
    Private Const _GRD_OP_NAME As String = "OP"
    Private Const _GRD_LOW1_NAME As String = "LOW1"
    Private Const _GRD_HIGH1_NAME As String = "HIGH1"
    Private Const _GRD_LOW2_NAME As String = "LOW2"
    Private Const _GRD_HIGH2_NAME As String = "HIGH2"
    Private Const _GRD_LOW3_NAME As String = "LOW3"
    Private Const _GRD_HIGH3_NAME As String = "HIGH3"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.


    End Sub

    ''' <summary>
    ''' Set only around the Save call in tsbDelete_Click so Save skips Verify and sends the delete
    ''' option.
    ''' </summary>
    Private _boofromDelete As Boolean = False

    Private Sub frmPEMF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' The prompt appears only for dirty add or update forms; answering No cancels the close.
        If Dirty Then
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DM_UPDATE OrElse _
                Mode = TELTANOREnumerations.DATA_FORM_MODE.DM_ADD Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        e.Cancel = True
                    End If
                End If
            End If
        End If
        ' Runs even when the close was cancelled above, so grid and form layout are stored on
        ' every close attempt.
        SaveSettings()
    End Sub

    Private Sub frmPEMF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim strinitialCode As String

        ' BuildDT must run first: it creates the columns of _Districts that LoadMasterFiles fills
        ' and the _EditRuleData columns that BuildGrid binds to.
        BuildDT()
        LoadMasterFiles()

        ' Called before BuildGrid, which binds the Field column to _PERulesFields; Verify and the
        ' grid events also look fields up in that table.
        GlobalServerCalls.CallForPayrollEditRules()

        BuildGrid()
        LoadSettings()

        ' Status strips are created after the grid and settings are ready, and before any record
        ' load can set Dirty.
        SetUpStatusStrips()
        SetupIcons()


        ' An add opened without preload shows an empty grid; every other case takes the code from
        ' column 1 of the main grid's current row and loads that record.
        If Mode = TELTANOREnumerations.DATA_FORM_MODE.DM_ADD AndAlso ModeAddNoPreload = True Then
            LoadBlankGrid()
        Else
            strinitialCode = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString
            SetDropDowns(strinitialCode)
        End If

        ' Runs last so the enabled state reflects Mode after the record load.
        EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Fills the district combo from _DistrictsDictionary, each row valued by district number and
    ''' described as "number - name", adding a "00 - Global District" row when no district "00"
    ''' exists. Returns an empty string.
    ''' </summary>
    Private Function LoadMasterFiles() As String
        Dim rowVals As DISTRICT = Nothing
        Dim row As DataRow
        Dim boofound As Boolean = False

        With _Districts
            .Rows.Clear()
            For Each rowVals In _DistrictsDictionary.Values

                row = .NewRow
                row("Value") = rowVals.No
                row("Description") = rowVals.No + " - " + rowVals.Name
                .Rows.Add(row)
                ' Tracks whether district "00" came from the dictionary so the fallback row is not
                ' added twice.
                If rowVals.No = "00" Then boofound = True
            Next

            If boofound = False Then
                row = .NewRow
                row("Value") = "00"
                row("Description") = "00 - Global District"
                .Rows.Add(row)
            End If

        End With

        With qcmbDistrict
            .DataSource = _Districts
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With
        ' SecurityID is padded to four characters before comparing, so "PEG" matches "PEG "; that
        ' master file always uses district "00" and the user cannot change it.
        If _MasterFile.SecurityID.PadRight(4, " "c) = "PEG " Then
            qcmbDistrict.SelectedValue = "00"
            qcmbDistrict.Enabled = False
        End If

        Return ""
    End Function

    ''' <summary>
    ''' Rebuilds the nine grid columns in the order given by the _GRD_ index constants, binds the
    ''' grid to _EditRuleData, then applies saved column layout. Returns an empty string.
    ''' </summary>
    Private Function BuildGrid() As String

        With Me.qgrdPayrollEditRules

            .Columns.Clear()

            'Tell the grid not to create the columns automatically
            .AutoGenerateColumns = False
            ' Shared money formatting for the grid: dollar sign, commas, four decimal places and
            ' no negatives, with blank cells left blank instead of showing zero.
            .GlobalMoneyTextBox.DisplayZeroWhenEmpty = False
            .GlobalMoneyTextBox.DisplayDollarSign = True
            .GlobalMoneyTextBox.DisplayCommas = True
            .GlobalMoneyTextBox.MoneyPrecision = 4
            .GlobalMoneyTextBox.GridReturnUnformatted = False
            .GlobalMoneyTextBox.UnformattedLength = 15
            .GlobalMoneyTextBox.AllowNegativeNumbers = False


            'Field Column
            Dim colCodeVal As New DataGridViewComboBoxColumn()
            ' The Field combo stores the field Code from _PERulesFields and shows its Description;
            ' Verify later finds the same row by the trimmed code.
            colCodeVal.DataSource = _PERulesFields
            colCodeVal.DisplayMember = "Description"
            colCodeVal.ValueMember = "Code"

            .Columns.Add(colCodeVal)

            .Columns(_GRD_FIELD).Name = _GRD_FIELD_NAME
            .Columns(_GRD_FIELD).HeaderText = _GRD_FIELD_NAME
            .Columns(_GRD_FIELD).ReadOnly = False
            .Columns(_GRD_FIELD).Visible = True
            .Columns(_GRD_FIELD).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_FIELD).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_FIELD).Width = 475
            .Columns(_GRD_FIELD).DefaultCellStyle.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

            'Q Column
            Dim colQVal As New DataGridViewComboBoxColumn()
            colQVal.DataSource = _Q
            colQVal.DisplayMember = "Description"
            colQVal.ValueMember = "Value"

            .Columns.Add(colQVal)

            .Columns(_GRD_Q).Name = _GRD_Q_NAME
            .Columns(_GRD_Q).HeaderText = _GRD_Q_NAME
            .Columns(_GRD_Q).ReadOnly = False
            .Columns(_GRD_Q).Visible = True
            .Columns(_GRD_Q).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_Q).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_Q).Width = 50

            'Op Column
            Dim colOpVal As New DataGridViewComboBoxColumn()
            colOpVal.DataSource = _Op
            colOpVal.DisplayMember = "Description"
            colOpVal.ValueMember = "Value"


            .Columns.Add(colOpVal)

            .Columns(_GRD_OP).Name = _GRD_OP_NAME
            .Columns(_GRD_OP).HeaderText = "Op"
            .Columns(_GRD_OP).ReadOnly = False
            .Columns(_GRD_OP).Visible = True
            .Columns(_GRD_OP).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_OP).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_OP).Width = 50

            Dim qTextBoxCol1 As New TELTANORTextBoxColumn()
            .Columns.Add(qTextBoxCol1)
            .Columns(_GRD_LOW1).Name = _GRD_LOW1_NAME
            .Columns(_GRD_LOW1).HeaderText = "Low"
            .Columns(_GRD_LOW1).Visible = True
            .Columns(_GRD_LOW1).Width = 100
            .Columns(_GRD_LOW1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_LOW1).ReadOnly = False

            Dim qTextBoxCol2 As New TELTANORTextBoxColumn()
            .Columns.Add(qTextBoxCol2)
            .Columns(_GRD_HIGH1).Name = _GRD_HIGH1_NAME
            .Columns(_GRD_HIGH1).HeaderText = "High"
            .Columns(_GRD_HIGH1).Visible = True
            .Columns(_GRD_HIGH1).Width = 100
            .Columns(_GRD_HIGH1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_HIGH1).ReadOnly = False

            Dim qTextBoxCol3 As New TELTANORTextBoxColumn()
            .Columns.Add(qTextBoxCol3)
            .Columns(_GRD_LOW2).Name = _GRD_LOW2_NAME
            .Columns(_GRD_LOW2).HeaderText = "Low"
            .Columns(_GRD_LOW2).Visible = True
            .Columns(_GRD_LOW2).Width = 100
            .Columns(_GRD_LOW2).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_LOW2).ReadOnly = False

            Dim qTextBoxCol4 As New TELTANORTextBoxColumn()
            .Columns.Add(qTextBoxCol4)
            .Columns(_GRD_HIGH2).Name = _GRD_HIGH2_NAME
            .Columns(_GRD_HIGH2).HeaderText = "High"
            .Columns(_GRD_HIGH2).Visible = True
            .Columns(_GRD_HIGH2).Width = 100
            .Columns(_GRD_HIGH2).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_HIGH2).ReadOnly = False

            Dim qTextBoxCol5 As New TELTANORTextBoxColumn()
            .Columns.Add(qTextBoxCol5)
            .Columns(_GRD_LOW3).Name = _GRD_LOW3_NAME
            .Columns(_GRD_LOW3).HeaderText = "Low"
            .Columns(_GRD_LOW3).Visible = True
            .Columns(_GRD_LOW3).Width = 100
            .Columns(_GRD_LOW3).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_LOW3).ReadOnly = False

            Dim qTextBoxCol6 As New TELTANORTextBoxColumn()
            .Columns.Add(qTextBoxCol6)
            .Columns(_GRD_HIGH3).Name = _GRD_HIGH3_NAME
            .Columns(_GRD_HIGH3).HeaderText = "High"
            .Columns(_GRD_HIGH3).Visible = True
            .Columns(_GRD_HIGH3).Width = 100
            .Columns(_GRD_HIGH3).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_HIGH3).ReadOnly = False

            ' DataPropertyName is set after DataSource because AutoGenerateColumns is off; the
            ' grid's own columns are matched to the table columns by these names.
            .DataSource = _EditRuleData

            .Columns(_GRD_FIELD_NAME).DataPropertyName = _GRD_FIELD_NAME
            .Columns(_GRD_Q_NAME).DataPropertyName = _GRD_Q_NAME
            .Columns(_GRD_OP_NAME).DataPropertyName = _GRD_OP_NAME
            .Columns(_GRD_LOW1_NAME).DataPropertyName = _GRD_LOW1_NAME
            .Columns(_GRD_HIGH1_NAME).DataPropertyName = _GRD_HIGH1_NAME
            .Columns(_GRD_LOW2_NAME).DataPropertyName = _GRD_LOW2_NAME
            .Columns(_GRD_HIGH2_NAME).DataPropertyName = _GRD_HIGH2_NAME
            .Columns(_GRD_LOW3_NAME).DataPropertyName = _GRD_LOW3_NAME
            .Columns(_GRD_HIGH3_NAME).DataPropertyName = _GRD_HIGH3_NAME

        End With


        ' Applies the layout stored by SaveSettings under the same "qgrdPayrollEditRules" key.
        Call SaveCustomSettings.LoadGridSettings(Me.qgrdPayrollEditRules, True, True, False, "qgrdPayrollEditRules")

        Return ""
    End Function

    ''' <summary>
    ''' Empties the condition table and marks it unchanged, leaving a grid with no lines before a
    ''' record is fetched or an add starts.
    ''' </summary>
    Private Sub LoadBlankGrid()

        Try
            _EditRuleData.Rows.Clear()


        Catch ex As System.Exception

        End Try

        _EditRuleData.AcceptChanges()
    End Sub


    ''' <summary>
    ''' Creates the schema of every local table and fills the fixed lookup lists for rule type,
    ''' qualifier and operator, then binds the rule type combo. Returns an empty string.
    ''' </summary>
    Private Function BuildDT() As String

        With _EditRuleData
            .Columns.Add(_GRD_FIELD_NAME)
            .Columns.Add(_GRD_Q_NAME)
            .Columns.Add(_GRD_OP_NAME)
            .Columns.Add(_GRD_LOW1_NAME)
            .Columns.Add(_GRD_HIGH1_NAME)
            .Columns.Add(_GRD_LOW2_NAME)
            .Columns.Add(_GRD_HIGH2_NAME)
            .Columns.Add(_GRD_LOW3_NAME)
            .Columns.Add(_GRD_HIGH3_NAME)
        End With

        Dim row As DataRow

        With _Districts
            .Columns.Add("Value")
            .Columns.Add("Description")

            ' Clone copies only the Value/Description columns, so _Q, _Op and _RuleType share the
            ' district table's layout but start with no rows; the New DataTable objects made at
            ' declaration are replaced here.
            _Q = .Clone()
            _Op = .Clone()
            _RuleType = .Clone()

        End With

        ' Rule types W4, PL and W4PL; Verify treats W4PL as allowing any field, while W4 or PL
        ' must appear in the field's Field_Type.
        With _RuleType
            row = .NewRow
            row("Value") = "W4"
            row("Description") = "W4"
            .Rows.Add(row)
            row = .NewRow
            row("Value") = "PL"
            row("Description") = "PL"
            .Rows.Add(row)
            row = .NewRow
            row("Value") = "W4PL"
            row("Description") = "W4PL"
            .Rows.Add(row)

        End With
        With qcmbRuleType
            .DataSource = _RuleType
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        With _Q

            'Create a blank row
            row = .NewRow
            row("Value") = ""
            row("Description") = ""
            .Rows.Add(row)

            row = .NewRow
            row("Value") = "Q"
            row("Description") = "Q"
            .Rows.Add(row)
            row = .NewRow
            row("Value") = "I"
            row("Description") = "I"
            .Rows.Add(row)
            row = .NewRow
            row("Value") = "X"
            row("Description") = "X"
            .Rows.Add(row)


        End With

        With _Op

            'Create a blank row
            row = .NewRow
            row("Value") = ""
            row("Description") = ""
            .Rows.Add(row)

            row = .NewRow
            row("Value") = "GE"
            row("Description") = "GE"
            .Rows.Add(row)
            row = .NewRow
            row("Value") = "GT"
            row("Description") = "GT"
            .Rows.Add(row)
            row = .NewRow
            row("Value") = "LE"
            row("Description") = "LE"
            .Rows.Add(row)
            row = .NewRow
            row("Value") = "LT"
            row("Description") = "LT"
            .Rows.Add(row)


        End With

        Return ""

    End Function

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click, mnuSave.Click
        ' The wait cursor doubles as a busy flag: while any toolbar action is running, further
        ' clicks are ignored.
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Cursor = Cursors.WaitCursor
            ' Locked forms never save; the status message is cleared first so only Save's own
            ' result remains visible.
            If Mode <> TELTANOREnumerations.DATA_FORM_MODE.DM_LOCKED Then
                DisplayMessage("")
                Save()

            End If
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExit.Click, mnuExit.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            ' Closing raises FormClosing, which may prompt and cancel; the cursor is restored in
            ' Finally either way.
            [Close]()
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClear.Click, mnuClear.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Cursor = Cursors.WaitCursor
            ClearScreen()

        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuDelete.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            ' Cancel at the confirmation leaves before the cursor or delete flag is touched.
            If MessageBox.Show("Are you sure you want to delete this record?", ApplicationFriendlyName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then Exit Sub
            Cursor = Cursors.WaitCursor
            ' The flag changes two things in Save: Verify is skipped and the server option becomes
            ' delete. It is cleared right after so later saves are normal.
            _boofromDelete = True
            Save()

            _boofromDelete = False

        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFirst.Click, mnuFirst.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Dim strFirstCode As String

        Try
            Cursor = Cursors.WaitCursor
            ' Same abandon-change prompt as closing; answering No leaves through Exit Sub, and
            ' Finally still restores the cursor and _FormLoading.
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DM_UPDATE OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.DM_ADD Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            ' Set before the main grid moves so the sibling combo change made in SetDropDowns does
            ' not trigger another load.
            _FormLoading = True
            ' The main form moves its grid and returns the new row's code; a blank code means no
            ' move happened and the current record stays.
            strFirstCode = EntryPoint._mainForm.GoToFirstRow(0)
            If strFirstCode.Trim <> "" Then
                SetDropDowns(strFirstCode)
            End If

        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrevious.Click, mnuPrevious.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Dim strPreviousCode As String

        Try
            Cursor = Cursors.WaitCursor
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DM_UPDATE OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.DM_ADD Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If

            ' Guards SetDropDowns' sibling combo change in the same way as the First button.
            _FormLoading = True
            strPreviousCode = EntryPoint._mainForm.GoToPreviousRow(0)
            If strPreviousCode.Trim <> "" Then
                SetDropDowns(strPreviousCode)
            End If

        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNext.Click, mnuNext.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Dim strNextCode As String

        Try
            Cursor = Cursors.WaitCursor
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DM_UPDATE OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.DM_ADD Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If

            ' Guards SetDropDowns' sibling combo change in the same way as the First button.
            _FormLoading = True
            strNextCode = EntryPoint._mainForm.GoToNextRow(0)
            If strNextCode.Trim <> "" Then
                SetDropDowns(strNextCode)
            End If

        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try

    End Sub


    Private Sub tsbLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLast.Click, mnuLast.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Dim strLastCode As String

        Try
            Cursor = Cursors.WaitCursor
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DM_UPDATE OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.DM_ADD Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If

            ' Guards SetDropDowns' sibling combo change in the same way as the First button.
            _FormLoading = True
            strLastCode = EntryPoint._mainForm.GoToLastRow(0)
            If strLastCode.Trim <> "" Then
                SetDropDowns(strLastCode)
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
            Cursor = Cursors.WaitCursor
            ' Sends this form to the shared form printer with both options set True.
            TELTANORFormPrinter.PrintForm(Me, True, True)

        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSiblings.SelectedIndexChanged
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            ' Programmatic changes from LoadSiblings or navigation set _FormLoading, so only a
            ' user's pick gets past here.
            If _FormLoading Then Exit Sub
            Cursor = Cursors.WaitCursor

            ' In add mode picking a sibling does nothing, which keeps the unsaved new record on
            ' screen.
            If Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.DM_ADD Then
                Exit Sub
            End If
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DM_UPDATE OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.DM_ADD Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            ' The main grid is moved first so later reads of its current row, including the key
            ' used by GetComplicatedMasterFileRecord, point at the chosen sibling.
            EntryPoint._mainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString, 0)
            SetDropDowns(cboSiblings.SelectedValue.ToString)
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Loads the record for a code: the sibling combo is set to the code, the grid is emptied, and
    ''' the record is fetched from the server. Callers that must not re-enter the sibling handler
    ''' set _FormLoading first. Returns an empty string.
    ''' </summary>
    Private Function SetDropDowns(ByVal holdValue As String) As String
        cboSiblings.SelectedValue = holdValue
        LoadBlankGrid()
        GetComplicatedMasterFileRecord()
        Return ""

    End Function
    ''' <summary>
    ''' Stores grid and form layout; failures are ignored so closing is never blocked by settings.
    ''' </summary>
    Private Sub SaveSettings()
        Try
            SaveCustomSettings.SaveGridSettings(Me.qgrdPayrollEditRules, True, True, True, "qgrdPayrollEditRules")
            SaveCustomSettings.SaveFormSettings(Me, "")
        Catch ex As System.Exception
        End Try

    End Sub

    ''' <summary>
    ''' Restores the saved form layout, passing 890 and 700 with it; errors are ignored.
    ''' </summary>
    Private Sub LoadSettings()
        Try
            SaveCustomSettings.LoadFormSettings(Me, 890, 700, "")
        Catch ex As System.Exception
        End Try

    End Sub


    ''' <summary>
    ''' Builds and sends the record for add, update or delete and reports the result in the status
    ''' bar. Returns a boxed Boolean: True only after the server save succeeds; any exception shows
    ''' "The record was not saved." and returns False.
    ''' </summary>
    Private Function Save() As Object Implements _IComplicatedMasterFile.Save
        Dim intLineChangesCount As Integer
        Try
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DM_LOCKED Then
                Return False
            End If

            Dim opt As GlobalServerCalls.MFOption
            Dim strNEFE As String = ""

            ' Deletes do not need valid content, so validation runs only for add and update.
            If _boofromDelete = False Then
                If Not Verify(strNEFE) Then
                    Return False
                End If
            End If

            Dim strMFKey As String
            ' The key is district, rule type padded to four and rule ID; for district "00", type
            ' "PL" and ID "R1" it is "00PL  R1". An add stops here if the server already has that
            ' key.
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DM_ADD Then
                'Check to make sure the record does not already exist
                strMFKey = Me.qcmbDistrict.SelectedValue.ToString & Me.qcmbRuleType.SelectedValue.ToString.PadRight(4, " "c) & Me.txtRuleID.Text
                If DoesRecordExist(strMFKey) = True Then
                    DisplayMessage("This record already exists")
                    Me.Cursor = Cursors.Default
                    Return False
                End If
            End If

            With _RuleHeader
                .RhdDefaultMsg = txtErrorMessage.Text
                .RhdDiNo = qcmbDistrict.SelectedValue.ToString
                .RhdErrClass = txtErrorClass.Text
                ' Error type is stored as "H" for hard and "S" otherwise; Setdata reads any value
                ' except "S" back as hard.
                .RhdErrType = IIf(Me.rbHard.Checked, "H", "S").ToString
                .RhdName = txtName.Text
                .RhdRuleId = txtRuleID.Text
                ' The disable check box maps to "Y" or "N" in the use flag.
                .RhdUseFlag = IIf(Me.qchkDisable.Checked, "Y", "N").ToString
                .RhdRuleType = qcmbRuleType.SelectedValue.ToString
            End With


            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DM_ADD Then
                opt = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                opt = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If

            ' Delete overrides the add/update choice made from Mode.
            If _boofromDelete Then
                opt = GlobalServerCalls.MFOption.MF_OPTION_DELETE
            End If

            Dim mfRecord = New ComplexMasterFileData

            With mfRecord
                .mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " "c)
                ' User district and year are left-padded with zeros to two characters, so "5"
                ' becomes "05".
                .mstrDistrict = TELTANORClass.UserDiNo.PadLeft(2, "0"c)
                .mstrFY = TELTANORClass.UserYear.PadLeft(2, "0"c)
                ' code is the key without the district; MFKey repeats the key built for the
                ' existence check.
                .code = Me.qcmbRuleType.SelectedValue.ToString.PadRight(4, " "c) & Me.txtRuleID.Text
                .MFKey = Me.qcmbDistrict.SelectedValue.ToString & Me.qcmbRuleType.SelectedValue.ToString.PadRight(4, " "c) & Me.txtRuleID.Text
                .mstrRecordToSave = _RuleHeader.AsString(EntryPoint._MySocketProxy.ServerDataType)

                'Loop through the grid and add the lines to the end of the header record
                Dim rowCounter As Integer


                ' Only lines with a Field value are written, so blank grid lines drop out and the
                ' remaining lines close up in order. Each line is 4+2+2+6×10 = 68 characters;
                ' PadRight widens short values but never shortens long ones.
                For rowCounter = 0 To qgrdPayrollEditRules.RowCount - 1
                    If qgrdPayrollEditRules.Rows(rowCounter).Cells(_GRD_FIELD).Value.ToString <> "" Then
                        intLineChangesCount += 1
                        .mstrRecordToSave &= qgrdPayrollEditRules.Rows(rowCounter).Cells(_GRD_FIELD).Value.ToString.PadRight(4, " "c)  'Field
                        .mstrRecordToSave &= qgrdPayrollEditRules.Rows(rowCounter).Cells(_GRD_Q).Value.ToString.PadRight(2, " "c)  'Q
                        .mstrRecordToSave &= qgrdPayrollEditRules.Rows(rowCounter).Cells(_GRD_OP).Value.ToString.PadRight(2, " "c)  'Op
                        .mstrRecordToSave &= qgrdPayrollEditRules.Rows(rowCounter).Cells(_GRD_LOW1).Value.ToString.PadRight(10, " "c)  'Low1
                        .mstrRecordToSave &= qgrdPayrollEditRules.Rows(rowCounter).Cells(_GRD_HIGH1).Value.ToString.PadRight(10, " "c)  'High1
                        .mstrRecordToSave &= qgrdPayrollEditRules.Rows(rowCounter).Cells(_GRD_LOW2).Value.ToString.PadRight(10, " "c)  'Low2
                        .mstrRecordToSave &= qgrdPayrollEditRules.Rows(rowCounter).Cells(_GRD_HIGH2).Value.ToString.PadRight(10, " "c)  'High2
                        .mstrRecordToSave &= qgrdPayrollEditRules.Rows(rowCounter).Cells(_GRD_LOW3).Value.ToString.PadRight(10, " "c)  'Low3
                        .mstrRecordToSave &= qgrdPayrollEditRules.Rows(rowCounter).Cells(_GRD_HIGH3).Value.ToString.PadRight(10, " "c)  'High3

                    End If


                Next
                ' Blank 68-character slots fill the record to 55 lines in total: with 3 written
                ' lines the loop runs from 3 to 54, adding 52 blanks.
                For rowCounter = intLineChangesCount To 54
                    .mstrRecordToSave &= Space(68)
                Next

                'saves data and checks for errors
                If .SaveRecord(opt, Me.MasterFile, Me) = False Then
                    Me.Cursor = Cursors.Default
                    Return False
                End If

            End With

            ' The message is chosen by Mode first, so a delete made while in add mode reports "Add
            ' complete.".
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DM_ADD Then
                DisplayMessage("Add complete.")
            Else
                If _boofromDelete Then
                    DisplayMessage("Delete complete.")
                Else
                    DisplayMessage("Update complete.")
                End If
            End If

            ' Clearing Dirty after a successful save lets navigation and closing proceed without a
            ' prompt.
            Dirty = False
            Me.Cursor = Cursors.Default
            Return True

        Catch ex As Exception

            DisplayMessage("The record was not saved.")
            Me.Cursor = Cursors.Default
            Return False

        End Try
    End Function

    Private Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        '************************************************************************************
        'The purpose of this code is to check to make sure that the data that was entered
        'on the form meets "field length" type tests.  You can do a lot of complicated
        'validations here, but just remember that the user is already frustrated.  Only
        'deny the save of the record if it is something that will inherently cause a problem
        'for the dataset in generic way.
        'Put tests in place here for things like "proper dates".  "correct zip codes" aren't things that
        'we are going to stress about.  A zipcode that is too long, or has to many charcters could be a relavent test.
        '  We develop these systems to be robust so the user can make decisions after we save the record
        '   -They should be able to save their record and leave the field blank.
        '   -They should be able to save one state record and not have to enter many state records when only one will do.
        '
        '  So...
        '      Do your best to recognize what is relevent and then note the potential incompleteness in the message
        '       section of the form.
        '************************************************************************************
        Me.ValidateChildren()

        ' Checks run in order and stop at the first failure, which shows one message and returns
        ' False; any exception, such as CDbl on non-numeric text, also returns False, leaving the
        ' message bar as it was.
        Try

            If Me.qcmbRuleType.SelectedValue.ToString = "" Then
                DisplayMessage("Rule Type is required")
                Me.qcmbRuleType.Focus()
                Return False
            End If


            If Me.txtRuleID.Text = "" Then
                DisplayMessage("Rule ID is required")
                Me.txtRuleID.Focus()
                Return False
            End If

            If Me.txtName.Text = "" Then
                DisplayMessage("Name is required")
                Me.txtName.Focus()
                Return False
            End If

            If Me.rbHard.Checked = False AndAlso Me.rbSoft.Checked = False Then
                DisplayMessage("Error Type is required")
                Me.rbSoft.Focus()
                Return False
            End If

            Dim boofoundRowQVal As Boolean = False
            Dim boofoundRowIorX As Boolean = False

            ' Only grid lines with a Field value are checked, matching the lines that Save writes.
            For i = 0 To qgrdPayrollEditRules.RowCount - 1

                If qgrdPayrollEditRules.Rows(i).Cells(_GRD_FIELD).Value.ToString <> "" Then

                    'The rules are not verified until the row is committed or changed so try to make sure that the appropriate
                    'rules are enforced here
                    If qgrdPayrollEditRules.Rows(i).Cells(_GRD_Q).Value.ToString = "" Then
                        DisplayMessage("If Field is entered, Qualifier is required")
                        Me.rbSoft.Focus()
                        Return False

                    End If

                    ' Qualifiers are counted across all lines; the totals are tested after the
                    ' loop.
                    If qgrdPayrollEditRules.Rows(i).Cells(_GRD_Q).Value.ToString = "Q" Then boofoundRowQVal = True
                    If qgrdPayrollEditRules.Rows(i).Cells(_GRD_Q).Value.ToString = "I" OrElse qgrdPayrollEditRules.Rows(i).Cells(_GRD_Q).Value.ToString = "X" Then boofoundRowIorX = True
                    ' A line needs at least one of the six Low/High cells filled.
                    If qgrdPayrollEditRules.Rows(i).Cells(_GRD_LOW1).Value.ToString = "" AndAlso _
                         qgrdPayrollEditRules.Rows(i).Cells(_GRD_HIGH1).Value.ToString = "" AndAlso _
                         qgrdPayrollEditRules.Rows(i).Cells(_GRD_LOW2).Value.ToString = "" AndAlso _
                         qgrdPayrollEditRules.Rows(i).Cells(_GRD_HIGH2).Value.ToString = "" AndAlso _
                         qgrdPayrollEditRules.Rows(i).Cells(_GRD_LOW3).Value.ToString = "" AndAlso _
                         qgrdPayrollEditRules.Rows(i).Cells(_GRD_HIGH3).Value.ToString = "" Then
                        DisplayMessage("If Field is entered, at least one value or range must be entered")
                        Me.qgrdPayrollEditRules.Focus()
                        Return False
                    End If

                    ' With an operator, the line compares against LOW1 alone, so any other
                    ' Low/High value is rejected.
                    If Trim(qgrdPayrollEditRules.Rows(i).Cells(_GRD_OP).Value.ToString) <> "" Then
                        If qgrdPayrollEditRules.Rows(i).Cells(_GRD_HIGH1).Value.ToString <> "" OrElse _
                            qgrdPayrollEditRules.Rows(i).Cells(_GRD_LOW2).Value.ToString <> "" OrElse _
                            qgrdPayrollEditRules.Rows(i).Cells(_GRD_HIGH2).Value.ToString <> "" OrElse _
                            qgrdPayrollEditRules.Rows(i).Cells(_GRD_LOW3).Value.ToString <> "" OrElse _
                            qgrdPayrollEditRules.Rows(i).Cells(_GRD_HIGH3).Value.ToString <> "" Then

                            DisplayMessage("If an Operator is entered, only the first Low value may be entered.")
                            Me.qgrdPayrollEditRules.Focus()
                            Return False
                        End If
                    End If


                    Dim drMyRow As DataRow
                    ' The field row from _PERulesFields supplies Data_Type, Data_Length,
                    ' Decimal_Places, Field_Type and Code for this line.
                    drMyRow = _PERulesFields.Rows.Find(Trim(qgrdPayrollEditRules.Rows(i).Cells(_GRD_FIELD).Value.ToString))
                    Dim datatype As String = drMyRow("Data_Type").ToString
                    If datatype = "N" Then
                        Dim maxval As Double
                        ' The maximum is built as a string of nines: Data_Length 5 and
                        ' Decimal_Places 2 give "99999.99", so 99999.99 is allowed and 100000 is
                        ' rejected.
                        maxval = CDbl("".ToString.PadLeft(CInt(drMyRow("Data_Length").ToString), "9"c) + "." + "".ToString.PadLeft(CInt(drMyRow("Decimal_Places").ToString), "9"c))
                        For j = _GRD_LOW1 To _GRD_HIGH3
                            If qgrdPayrollEditRules.Rows(i).Cells(j).Value.ToString <> "" Then
                                If CDbl(qgrdPayrollEditRules.Rows(i).Cells(j).Value.ToString) > maxval Then
                                    DisplayMessage("The value may not be greater than " + maxval.ToString + ".")
                                    Me.qgrdPayrollEditRules.Focus()
                                    Return False
                                End If
                            End If
                        Next

                    Else
                        ' For non-numeric fields only the length of each value is limited, to
                        ' Data_Length characters.
                        For j = _GRD_LOW1 To _GRD_HIGH3
                            If qgrdPayrollEditRules.Rows(i).Cells(j).Value.ToString.Length > CInt(drMyRow("Data_Length").ToString) Then
                                DisplayMessage("The value may not be more than " + drMyRow("Data_Length").ToString + " characters.")
                                Me.qgrdPayrollEditRules.Focus()
                                Return False
                            End If
                        Next

                    End If

                    ' Each Low/High pair is compared only when both sides are filled; numeric
                    ' fields compare as numbers, so "9" is below "10", other fields compare as
                    ' strings.
                    If Trim(qgrdPayrollEditRules.Rows(i).Cells(_GRD_LOW1).Value.ToString) <> "" Then
                        If Trim(qgrdPayrollEditRules.Rows(i).Cells(_GRD_HIGH1).Value.ToString) <> "" Then
                            If drMyRow("Data_Type").ToString = "N" Then
                                If CDbl(qgrdPayrollEditRules.Rows(i).Cells(_GRD_LOW1).Value.ToString) > CDbl(qgrdPayrollEditRules.Rows(i).Cells(_GRD_HIGH1).Value.ToString) Then
                                    DisplayMessage("The Low Value may not be greater than the High")
                                    Me.qgrdPayrollEditRules.Focus()
                                    Return False
                                End If
                            Else
                                If qgrdPayrollEditRules.Rows(i).Cells(_GRD_LOW1).Value.ToString > qgrdPayrollEditRules.Rows(i).Cells(_GRD_HIGH1).Value.ToString Then
                                    DisplayMessage("The Low Value may not be greater than the High")
                                    Me.qgrdPayrollEditRules.Focus()
                                    Return False
                                End If
                            End If
                        End If
                    End If

                    If Trim(qgrdPayrollEditRules.Rows(i).Cells(_GRD_LOW2).Value.ToString) <> "" Then
                        If Trim(qgrdPayrollEditRules.Rows(i).Cells(_GRD_HIGH2).Value.ToString) <> "" Then
                            If drMyRow("Data_Type").ToString = "N" Then
                                If CDbl(qgrdPayrollEditRules.Rows(i).Cells(_GRD_LOW2).Value.ToString) > CDbl(qgrdPayrollEditRules.Rows(i).Cells(_GRD_HIGH2).Value.ToString) Then
                                    DisplayMessage("The Low Value may not be greater than the High")
                                    Me.qgrdPayrollEditRules.Focus()
                                    Return False
                                End If
                            Else
                                If qgrdPayrollEditRules.Rows(i).Cells(_GRD_LOW2).Value.ToString > qgrdPayrollEditRules.Rows(i).Cells(_GRD_HIGH2).Value.ToString Then
                                    DisplayMessage("The Low Value may not be greater than the High")
                                    Me.qgrdPayrollEditRules.Focus()
                                    Return False
                                End If
                            End If
                        End If
                    End If

                    If Trim(qgrdPayrollEditRules.Rows(i).Cells(_GRD_LOW3).Value.ToString) <> "" Then
                        If Trim(qgrdPayrollEditRules.Rows(i).Cells(_GRD_HIGH3).Value.ToString) <> "" Then
                            If drMyRow("Data_Type").ToString = "N" Then
                                If CDbl(qgrdPayrollEditRules.Rows(i).Cells(_GRD_LOW3).Value.ToString) > CDbl(qgrdPayrollEditRules.Rows(i).Cells(_GRD_HIGH3).Value.ToString) Then
                                    DisplayMessage("The Low Value may not be greater than the High")
                                    Me.qgrdPayrollEditRules.Focus()
                                    Return False
                                End If
                            Else
                                If qgrdPayrollEditRules.Rows(i).Cells(_GRD_LOW3).Value.ToString > qgrdPayrollEditRules.Rows(i).Cells(_GRD_HIGH3).Value.ToString Then
                                    DisplayMessage("The Low Value may not be greater than the High")
                                    Me.qgrdPayrollEditRules.Focus()
                                    Return False
                                End If
                            End If
                        End If
                    End If

                    ' W4PL accepts any field; otherwise the rule type text must appear inside
                    ' Field_Type, so type "PL" accepts Field_Type "W4PL" but rejects "W4".
                    If Me.qcmbRuleType.SelectedValue.ToString <> "W4PL" Then
                        If InStr(drMyRow("Field_Type").ToString, Trim(Me.qcmbRuleType.SelectedValue.ToString)) = 0 Then
                            DisplayMessage(drMyRow("Code").ToString + " is not a valid Field for this Rule Type")
                            Me.qgrdPayrollEditRules.Focus()
                            Return False
                        End If
                    End If

                End If

            Next

            If boofoundRowQVal = False Then
                DisplayMessage("At least one 'Q' qualifier must be entered")
                Return False

            End If

            If boofoundRowIorX = False Then
                DisplayMessage("At least one 'I' or 'X' qualifier must be entered")
                Return False

            End If

        Catch ex As Exception
            Verify = False
            Exit Function
        End Try
        Verify = True
    End Function

    ''' <summary>
    ''' Blanks the form's top-level controls by type name: text boxes except txtFY, combo boxes and
    ''' check boxes. Controls nested in containers, radio buttons and the grid are not reached by
    ''' this loop.
    ''' </summary>
    Private Sub ClearScreen()

        Dim c As System.Windows.Forms.Control

        Try

            For Each c In Me.Controls
                Select Case TypeName(c)
                    Case "TELTANORTextBox"
                        If c.Name = "txtFY" Then
                            'DO nothing
                        Else
                            c.Text = ""
                        End If

                    Case "TELTANORComboBox"
                        With CType(c, TELTANORComboBox)
                            ' Combos are tried with "", then " ", then "0"; each later value is
                            ' tried only while SelectedValue is still Nothing, so the first value
                            ' the list accepts wins.
                            Try
                                .SelectedValue = ""
                            Catch ex As Exception
                            End Try
                            If .SelectedValue Is Nothing Then
                                Try
                                    .SelectedValue = " "
                                    'continue if the first try fails
                                Catch ex As Exception

                                End Try
                            Else
                                Continue For
                            End If
                            If .SelectedValue Is Nothing Then
                                Try
                                    .SelectedValue = "0"
                                Catch ex As Exception
                                    Continue For
                                End Try
                            Else
                                Continue For
                            End If
                        End With
                    Case "TELTANORCheckBox"
                        CType(c, TELTANORCheckBox).Checked = False


                End Select
            Next
            c = Nothing

        Catch ex As Exception
            'Just blow off errors here
        End Try
    End Sub

    ''' <summary>
    ''' Sets menu, toolbar and control availability from Mode; errors are ignored so a missing
    ''' control never stops form setup.
    ''' </summary>
    Private Sub EnableDisableFields()
        Dim c As System.Windows.Forms.Control

        Try
            Select Case Mode

                ' A new record has nothing to delete or navigate from, and its key fields, rule ID
                ' and rule type, must be editable.
                Case TELTANOREnumerations.DATA_FORM_MODE.DM_ADD
                    tslAudit.Visible = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False

                    mnuFirst.Enabled = False
                    tsbFirst.Enabled = False

                    mnuPrevious.Enabled = False
                    tsbPrevious.Enabled = False

                    mnuNext.Enabled = False
                    tsbNext.Enabled = False

                    mnuLast.Enabled = False
                    tsbLast.Enabled = False

                    mnuClear.Enabled = True
                    tsbClear.Enabled = True

                    Me.txtRuleID.Enabled = True
                    Me.qcmbRuleType.Enabled = True

                ' Rule ID and rule type make up the record key, so they are fixed while updating;
                ' navigation is enabled according to the main grid's position.
                Case TELTANOREnumerations.DATA_FORM_MODE.DM_UPDATE

                    mnuClear.Enabled = False
                    tsbClear.Enabled = False

                    'Allow users to search through the master file
                    mnuFirst.Enabled = Not (EntryPoint._mainForm.OnFirstRow())
                    tsbFirst.Enabled = Not (EntryPoint._mainForm.OnFirstRow())

                    mnuPrevious.Enabled = Not (EntryPoint._mainForm.OnFirstRow())
                    tsbPrevious.Enabled = Not (EntryPoint._mainForm.OnFirstRow())

                    mnuNext.Enabled = Not (EntryPoint._mainForm.OnLastRow())
                    tsbNext.Enabled = Not (EntryPoint._mainForm.OnLastRow())

                    mnuLast.Enabled = Not (EntryPoint._mainForm.OnLastRow())
                    tsbLast.Enabled = Not (EntryPoint._mainForm.OnLastRow())

                    Me.txtRuleID.Enabled = False
                    Me.qcmbRuleType.Enabled = False

                ' Locked mode disables saving, deleting and clearing, then every top-level control
                ' except the tool strip and menu strip.
                Case TELTANOREnumerations.DATA_FORM_MODE.DM_LOCKED

                    mnuSave.Enabled = False
                    tsbSave.Enabled = False

                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False

                    mnuClear.Enabled = False
                    tsbClear.Enabled = False

                    mnuFirst.Enabled = Not (EntryPoint._mainForm.OnFirstRow())
                    tsbFirst.Enabled = Not (EntryPoint._mainForm.OnFirstRow())

                    mnuPrevious.Enabled = Not (EntryPoint._mainForm.OnFirstRow())
                    tsbPrevious.Enabled = Not (EntryPoint._mainForm.OnFirstRow())

                    mnuNext.Enabled = Not (EntryPoint._mainForm.OnLastRow())
                    tsbNext.Enabled = Not (EntryPoint._mainForm.OnLastRow())

                    mnuLast.Enabled = Not (EntryPoint._mainForm.OnLastRow())
                    tsbLast.Enabled = Not (EntryPoint._mainForm.OnLastRow())

                    'Nothing is allowed to be modified when the form is locked
                    For Each c In Me.Controls

                        If TypeOf c Is ToolStrip Then
                            'Skip the toolbar
                            Continue For

                        ElseIf TypeOf c Is MenuStrip Then
                            'Skip the Menustrip
                            Continue For

                        Else
                            c.Enabled = False
                        End If

                    Next

                    'Keep the grid and siblings enabled when the Form is locked
                    Me.qgrdPayrollEditRules.Enabled = True
                    Me.qgrdPayrollEditRules.Editable = False
                    Me.cboSiblings.Enabled = True

            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Shows the mode text in the status strip, ignoring a missing manager, and clears Dirty when
    ''' the mode is locked.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As TELTANOREnumerations.DATA_FORM_MODE)
        Try
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception

        End Try

        If datamode = TELTANOREnumerations.DATA_FORM_MODE.DM_LOCKED Then
            Dirty = False
        End If
    End Sub

    Private Sub SetUpStatusStrips()

        ' The manager is created with the current Mode; Dirty relies on it to show the "*" marker.
        _SSManager = New TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, 0, Mode)
        Me.ssStatus.BringToFront() 'bring status strip to front
        ' The caption combines _MyTitle with the user's district number and the current district
        ' name.
        SetupFormCaption(Me, _MyTitle, TELTANORClass.UserDiNo + " - " + CurrentDistRecord.Name, "TELTANOR/OASIS")
    End Sub

    Private Sub SetupIcons()

        Me.Icon = GetTELTANORIcon("icoQSSPERSONNEL24")


        Me.mnuSave.Image = GetTELTANORIcon("icoDISJ24").ToBitmap
        Me.tsbSave.Image = GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.ToolTipText = "Save - [F9]"


        Me.mnuExit.Image = GetTELTANORIcon("icoEXITS24").ToBitmap
        Me.tsbExit.ToolTipText = "Close/Cancel - [F12]"
        Me.tsbExit.Image = GetTELTANORIcon("icoEXITS24").ToBitmap

        Me.mnuClear.Image = GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        Me.tsbClear.Image = GetTELTANORIcon("icoERASE24").ToBitmap

        Me.mnuDelete.Image = GetTELTANORIcon("icoDELETE24").ToBitmap
        Me.tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        Me.tsbDelete.Image = GetTELTANORIcon("icoDELETE24").ToBitmap

        Me.mnuFirst.Image = GetTELTANORIcon("icoSTART24").ToBitmap
        Me.tsbFirst.ToolTipText = "First - [Shift + F5]"
        Me.tsbFirst.Image = GetTELTANORIcon("icoSTART24").ToBitmap

        Me.mnuNext.Image = GetTELTANORIcon("icoNEXT24").ToBitmap
        Me.tsbNext.ToolTipText = "Next - [F6]"
        Me.tsbNext.Image = GetTELTANORIcon("icoNEXT24").ToBitmap


        Me.mnuPrevious.Image = GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        Me.tsbPrevious.ToolTipText = "Previous - [F5]"
        Me.tsbPrevious.Image = GetTELTANORIcon("icoPREVIOUS24").ToBitmap


        Me.mnuLast.Image = GetTELTANORIcon("icoLAST24").ToBitmap
        Me.tsbLast.ToolTipText = "Last - [Shift + F6]"
        Me.tsbLast.Image = GetTELTANORIcon("icoLAST24").ToBitmap

        Me.mnuPrintScreen.Image = GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        Me.tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        Me.tsbPrintScreen.Image = GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap

        Me.qcmdAddLine.Image = GetTELTANORIcon("icoCREATE24").ToBitmap
        Me.qcmdRemoveLine.Image = GetTELTANORIcon("icoDELETE24").ToBitmap

    End Sub


    ''' <summary>
    ''' Builds the audit text as "ID-date-time"; the integer time is left-padded to eight digits
    ''' before formatting, so 93015 becomes "00093015". Any exception yields an empty string.
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Integer) As String
        Dim strReturn As String = ""
        Try

            strReturn = strID.Trim + "-" + getMMDDYYYYDateFromDate(strDate) + "-" + GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))

        Catch ex As Exception

        End Try
        Return strReturn
    End Function

    ''' <summary>
    ''' Writes one message to the status label; a missing label or any error is ignored.
    ''' </summary>
    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            If Me.tslStatus Is Nothing Then Exit Sub
            Me.tslStatus.Text = pstrMessage
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fetches the record for the current key, splits the server string into header and condition
    ''' lines, and fills the form. All errors are swallowed, and EnableDisableFields runs at the end
    ''' in every case.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Try


            Dim recCall As New GlobalServerCalls.RecordCall


            'Clear out before retrieval/add
            _EditRuleData.Rows.Clear()
            _RuleHeader = Nothing
            With recCall

                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear

                ' When the main grid's current row has a value in column 0, the full key comes
                ' from its last column; otherwise it is built from the district, padded rule type
                ' and rule ID controls.
                If Not IsNothing(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow())) Then
                    .MFKey = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(EntryPoint._mainForm.qgrdMasterFileData.ColumnCount - 1, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString

                Else
                    .MFKey = ""

                    .MFKey = Me.qcmbDistrict.SelectedValue.ToString & Me.qcmbRuleType.SelectedValue.ToString.PadRight(4, " "c) & Me.txtRuleID.Text
                End If

                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""

            End With

            ' Only the "03" result is parsed; every other result shows "Server did not respond"
            ' and leaves the form empty.
            Select Case GlobalServerCalls.CallForMasterfileRecord(recCall, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)

                Case "03"
                    Try

                        ' The first GetSize characters are the header, and everything after it is
                        ' passed to BuildFieldData as 68-character lines.
                        _RuleHeader = _RuleHeader.FromString(GlobalServerCalls._LastMFRecord.Substring(0, D_RULE_HEADER.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)

                        BuildFieldData(GlobalServerCalls._LastMFRecord.Substring(D_RULE_HEADER.GetSize(EntryPoint._MySocketProxy.ServerDataType), GlobalServerCalls._LastMFRecord.Length - D_RULE_HEADER.GetSize(EntryPoint._MySocketProxy.ServerDataType)))
                    Catch ex As Exception

                    End Try
                Case "04"

                    DisplayMessage("Server did not respond")

                Case Else
                    DisplayMessage("Server did not respond")

            End Select

            ' Controls are filled only when the parsed header has a district number.
            If IsNothing(_RuleHeader.RhdDiNo) = False Then

                Setdata(Nothing)

            End If

        Catch ex As Exception

        End Try

        EnableDisableFields()

    End Sub

    ''' <summary>
    ''' Turns the line part of a record into grid rows using the same offsets Save writes: Field
    ''' 1-4, Q 5-6, Op 7-8, then six 10-character values at 9, 19, 29, 39, 49 and 59. Returns an
    ''' empty string.
    ''' </summary>
    Public Function BuildFieldData(ByVal strData As String) As String
        Dim i As Integer
        Dim lower As Integer
        Dim upper As Integer

        Dim row As DataRow

        ' The string is cut into 68-character pieces, one per condition line, including the blank
        ' padding lines Save adds.
        Dim strRecords() As String = SplitStringIntoFixedSizeStringArray(strData, 68)

        lower = LBound(strRecords)
        upper = UBound(strRecords)
        For i = lower To upper
            row = _EditRuleData.NewRow
            ' Field keeps its padding because codes are four characters wide; Verify trims it
            ' before looking it up. A blank Field and the other columns are trimmed so the blank
            ' checks in Verify and Save see "".
            row(_GRD_FIELD_NAME) = IIf(Trim(Mid(strRecords(i), 1, 4)) = "", "", Mid(strRecords(i), 1, 4)).ToString
            ' Blank padding lines become rows whose cells are all "", which Verify and Save skip
            ' because their Field is blank.
            row(_GRD_Q_NAME) = Trim(Mid(strRecords(i), 5, 2))
            row(_GRD_OP_NAME) = Trim(Mid(strRecords(i), 7, 2))
            row(_GRD_LOW1_NAME) = Trim(Mid(strRecords(i), 9, 10))
            row(_GRD_HIGH1_NAME) = Trim(Mid(strRecords(i), 19, 10))
            row(_GRD_LOW2_NAME) = Trim(Mid(strRecords(i), 29, 10))
            row(_GRD_HIGH2_NAME) = Trim(Mid(strRecords(i), 39, 10))
            row(_GRD_LOW3_NAME) = Trim(Mid(strRecords(i), 49, 10))
            row(_GRD_HIGH3_NAME) = Trim(Mid(strRecords(i), 59, 10))

            'Insert into the table
            _EditRuleData.Rows.Add(row)
        Next i

        ' Accepting changes marks the loaded rows as unchanged, so only later user edits count as
        ' row changes.
        _EditRuleData.AcceptChanges()

        Return ""

    End Function

    ''' <summary>
    ''' Asks the server for the key and returns True only when a header comes back with a district
    ''' number; any other result or exception returns False.
    ''' </summary>
    Public Function DoesRecordExist(ByVal key As String) As Boolean
        'This function uses the rec_update call to know definitively if the record is already
        'on file
        Dim returnMasterfileRecord As D_RULE_HEADER
        Dim recCall As New GlobalServerCalls.RecordCall
        Try
            returnMasterfileRecord = Nothing
            With recCall

                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                .MFKey = key
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""

            End With

            ' Only the "03" result creates a header; for every other result the local header stays
            ' Nothing.
            Select Case GlobalServerCalls.CallForMasterfileRecord(recCall, GlobalServerCalls.MFOption.MF_OPTION_GET, True, 0, 0)

                Case "03"
                    Try
                        returnMasterfileRecord = New D_RULE_HEADER
                        returnMasterfileRecord = returnMasterfileRecord.FromString(GlobalServerCalls._LastMFRecord.Substring(0, D_RULE_HEADER.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                    Catch ex As System.Exception

                    End Try

            End Select

            If IsNothing(returnMasterfileRecord.RhdDiNo) = False Then
                Return True
            End If

            Return False

        Catch ex As Exception

            Return False

        End Try

    End Function

    ''' <summary>
    ''' Each entry holds a 30-character key followed by a 30-character description; the combo shows
    ''' "key - description" with trailing spaces removed. _FormLoading is held so rebinding does not
    ''' trigger navigation.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        'loading data to the combox
        Dim i As Integer
        Dim tmp As String

        Dim row As DataRow

        Try
            _FormLoading = True

            _Siblings = New DataTable

            With _Siblings
                .Clear()
                .Columns.Add("Key", Type.GetType("System.String"))
                .Columns.Add("Description", Type.GetType("System.String"))
                For i = 0 To UBound(pstrSibs)
                    tmp = pstrSibs(i)
                    row = .NewRow()
                    row.Item("Key") = RTrim(Mid(tmp, 1, 30))
                    row.Item("Description") = RTrim(Mid(tmp, 1, 30)) + " - " + RTrim(Mid(tmp, 31, 30))
                    .Rows.Add(row)
                Next i

            End With

            With Me.cboSiblings
                .Clear()

                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    ' Selects the sibling matching column 0 of the main grid's current row; a
                    ' value not in the list is ignored.
                    .SelectedValue = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString.Trim
                Catch ex As Exception

                End Try


            End With
        Catch ex As Exception

        Finally
            _FormLoading = False
        End Try
    End Sub

    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord
    End Sub

    ''' <summary>
    ''' Copies _RuleHeader into the controls; pvarData is not read.
    ''' </summary>
    Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Try

            _FormLoading = True
            _DDLoading = True

            With _RuleHeader

                ' In add mode the rule ID the user typed is kept.
                If Mode <> TELTANOREnumerations.DATA_FORM_MODE.DM_ADD Then
                    Me.txtRuleID.Text = .RhdRuleId

                End If
                Me.tslAudit.Text = CreateAuditInfo(.RhdAuditId, .RhdAuditDate, .RhdAuditTime)
                Me.qcmbRuleType.SelectedValue = .RhdRuleType

                Me.qcmbDistrict.SelectedValue = .RhdDiNo
                Me.txtErrorClass.Text = .RhdErrClass
                Me.txtName.Text = .RhdName

                Select Case .RhdErrType
                    Case "S"
                        rbSoft.Checked = True
                        rbHard.Checked = False
                    Case Else
                        rbSoft.Checked = False
                        rbHard.Checked = True
                End Select


                qchkDisable.Checked = CBool(IIf(.RhdUseFlag = "Y", True, False))
                Me.txtErrorMessage.Text = .RhdDefaultMsg


            End With

        Catch ex As Exception

        Finally
            ' Filling the controls above raises their change handlers, which set _Dirty; resetting
            ' it last keeps a freshly loaded record from prompting as changed.
            Me.Dirty = False '  THIS IS A TERRIBLY IMPORTANT LINE!
            _FormLoading = False
        End Try

    End Sub

    ''' <summary>
    ''' Shared so it can be attached to the server timeout event without a form instance; it unhooks
    ''' itself and clears the shared processing flag.
    ''' </summary>
    Friend Shared Sub HandleTimeout(ByVal sender As Object)
        Try
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf frmPEMF.HandleTimeout
        Catch ex As Exception
        End Try
        _IsProcessing = False
    End Sub

    ''' <summary>
    ''' Concatenates txtCode1 to txtCode5, each padded to four characters, skipping any that do not
    ''' exist on the form; "AB" and "C" give "AB  C   ".
    ''' </summary>
    Private Function GetCurrentCode() As String
        Dim retCode As String = ""
        Dim item As String
        Dim c As Integer = 1
        Dim ctrl As Control
        Dim textctrl As TELTANORTextBox
        Do
            item = "txtCode" + c.ToString
            If Me.Controls.ContainsKey(item) Then
                ctrl = Me.Controls.Item(item)
                textctrl = CType(ctrl, TELTANORTextBox)
                retCode = retCode + textctrl.Text.PadRight(4)
            End If
            c = c + 1
        Loop While c <= 5
        Return retCode
    End Function

    ''' <summary>
    ''' For Low/High cells of numeric fields, runs the typed text through a money text box with the
    ''' field's precision and maximum, and writes its formatted value back to the cell.
    ''' </summary>
    Private Sub qgrdPayrollEditRules_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles qgrdPayrollEditRules.CellValidating
        Try
            ' Ending the edit commits the cell so the row is marked changed.
            qgrdPayrollEditRules.EndEdit() 'Need to stop editing to set the rowstate to dirty

            Select Case e.ColumnIndex
                Case _GRD_FIELD  'Field

                Case _GRD_LOW1, _GRD_HIGH1, _GRD_LOW2, _GRD_HIGH2, _GRD_LOW3, _GRD_HIGH3
                    'Only Validate Low or High
                    Dim drMyRow As DataRow
                    drMyRow = _PERulesFields.Rows.Find(Trim(qgrdPayrollEditRules.Rows(qgrdPayrollEditRules.CurrentCell.RowIndex).Cells(_GRD_FIELD).Value.ToString))
                    ' Non-numeric fields keep their text as typed; their length is checked in
                    ' Verify.
                    If drMyRow("Data_Type").ToString <> "N" Then Exit Sub

                    Dim grid As TELTANORGridNET = CType(sender, TELTANORGridNET)
                    Dim moneyBox As New TELTANORMoneyTextBoxControl
                    moneyBox.MoneyPrecision = CInt(drMyRow("Decimal_Places").ToString)
                    ' Same nines-based maximum as Verify: Data_Length 5 and Decimal_Places 2 give
                    ' 99999.99.
                    moneyBox.MaxAmount = CDbl("".ToString.PadLeft(CInt(drMyRow("Data_Length").ToString), "9"c) + "." + "".ToString.PadLeft(CInt(drMyRow("Decimal_Places").ToString), "9"c))
                    moneyBox.Text = grid.EditingControl.Text

                    qgrdPayrollEditRules.SetCellValue(e.ColumnIndex, e.RowIndex, moneyBox.FormattedValue)

            End Select

        Catch ex As Exception
        End Try


    End Sub

    Private Sub qgrdPayrollEditRules_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles qgrdPayrollEditRules.CellValueChanged
        _Dirty = True
    End Sub

    ''' <summary>
    ''' Limits typing in Low/High cells by the line's field; a line with no known field keeps the
    ''' editor's defaults.
    ''' </summary>
    Private Sub qgrdPayrollEditRules_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles qgrdPayrollEditRules.EditingControlShowing

        Select Case qgrdPayrollEditRules.CurrentCell.ColumnIndex
            Case _GRD_LOW1, _GRD_HIGH1, _GRD_LOW2, _GRD_HIGH2, _GRD_LOW3, _GRD_HIGH3        '"strLowValue1, strHighValue1, strLowValue2, strHighValue2, strLowValue3, strHighValue3

                Dim drMyRow As DataRow
                drMyRow = _PERulesFields.Rows.Find(Trim(qgrdPayrollEditRules.Rows(qgrdPayrollEditRules.CurrentCell.RowIndex).Cells(_GRD_FIELD).Value.ToString))
                If drMyRow Is Nothing Then Exit Sub
                Dim qTBC As TELTANORTextBoxEditingControl = TryCast(e.Control, TELTANORTextBoxEditingControl)
                qTBC.MaxLength = CInt(drMyRow("Data_Length").ToString)
                If drMyRow("Data_Type").ToString = "N" Then
                    qTBC.ContentSpec = TELTANOREnumerations.TELTANORTextSpec.QTS_DECIMAL_ONLY
                    qTBC.MoneyPrecision = CInt(drMyRow("Decimal_Places").ToString)

                    ' Numeric fields get room for the decimal point and places: Data_Length 5 and
                    ' Decimal_Places 2 allow 8 characters.
                    qTBC.MaxLength = CInt(drMyRow("Data_Length").ToString) + CInt(drMyRow("Decimal_Places").ToString) + 1 '1 for the decimal
                Else
                    qTBC.ContentSpec = TELTANOREnumerations.TELTANORTextSpec.QTS_ALL
                End If
                qTBC.AllowNegativeNumbers = True


        End Select
    End Sub

    ''' <summary>
    ''' New lines are added to the bound table with every column set to "", and only while the grid
    ''' holds fewer than 54 rows.
    ''' </summary>
    Private Sub qcmdAddLine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles qcmdAddLine.Click

        If Me.qgrdPayrollEditRules.RowCount < 54 Then
            'update datatable that is bound to the grid
            Dim row As DataRow
            row = _EditRuleData.NewRow()
            row(_GRD_FIELD_NAME) = ""
            row(_GRD_Q_NAME) = ""
            row(_GRD_OP_NAME) = ""
            row(_GRD_LOW1_NAME) = ""
            row(_GRD_HIGH1_NAME) = ""
            row(_GRD_LOW2_NAME) = ""
            row(_GRD_HIGH2_NAME) = ""
            row(_GRD_LOW3_NAME) = ""
            row(_GRD_HIGH3_NAME) = ""

            _EditRuleData.Rows.Add(row)

            _Dirty = True

        End If

    End Sub

    Private Sub qcmdRemoveLine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles qcmdRemoveLine.Click

        Try
            ' Removes the current row; with no current row the error is ignored, yet the form is
            ' still marked dirty.
            qgrdPayrollEditRules.RemoveRow(qgrdPayrollEditRules.CurrentRow.Index)
        Catch ex As Exception

        End Try
        _Dirty = True

    End Sub

    Private Sub txtRuleID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRuleID.TextChanged, txtName.TextChanged, txtErrorClass.TextChanged
        _Dirty = True
    End Sub

    Private Sub qcmbRuleType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles qcmbDistrict.SelectedIndexChanged, qcmbRuleType.SelectedIndexChanged
        _Dirty = True
    End Sub

    Private Sub rbSoft_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSoft.CheckedChanged
        ' Each radio button clears the other, so one error type is selected at a time.
        If rbSoft.Checked = True Then rbHard.Checked = False
        _Dirty = True
    End Sub

    Private Sub rbHard_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbHard.CheckedChanged
        If rbHard.Checked = True Then rbSoft.Checked = False
        _Dirty = True
    End Sub

    Private Sub qchkDisable_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles qchkDisable.CheckedChanged
        _Dirty = True
    End Sub

End Class
