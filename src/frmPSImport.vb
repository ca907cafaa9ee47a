' Lets the user load the pay schedule records for one fiscal year, pick which payroll periods to
' keep, and hand them back to the owning form. The constructor takes the year and a table of
' schedules. Load then builds the backing tables, binds the grid and combo boxes to them, restores
' saved layout and clears the grid. The Load button fetches the selected schedule from the server,
' and Setdata turns its records into one grid row per payroll. Save raises ReturnData with the
' whole grid table and the chosen insert location, then closes; editing the year re-queries the
' schedule list.
Imports QSSSystem
Imports QSSSystem.QSSNetBase
Imports QSSSystem.Databases
Imports QSSSystem.ConstantsAndStructures
Imports System.Drawing.Imaging
Imports System.ComponentModel

Partial Public Class frmPSImport
    Implements _IComplicatedMasterFile
    ' Module Level Variable Declarations
#Region "Master File Variables"
    ''' <summary>
    ''' Set through the MasterFile property, which also builds Title from it; DoesRecordExist uses
    ''' its SecurityID as the record type.
    ''' </summary>
    Private _MasterFile As CMasterfile
    ''' <summary>
    ''' Created in SetUpStatusStrips during Load, so it is Nothing before then; the Dirty setter and
    ''' SetFormMode both cope with that.
    ''' </summary>
    Private _SSManager As QSSSystem.QSSNetBase.QSSStatusStripManager
    ''' <summary>
    ''' In display mode the Dirty setter refuses to store True.
    ''' </summary>
    Private _Mode As QSSEnumerations.DATA_FORM_MODE
    ''' <summary>
    ''' Backing field for Dirty; the grid and button handlers write it directly, which skips the
    ''' status strip update and the display-mode rule in the setter.
    ''' </summary>
    Private _Dirty As Boolean
    ''' <summary>
    ''' Used as the caption of the abandon-changes prompts and passed to the form caption in
    ''' SetUpStatusStrips.
    ''' </summary>
    Private _MyTitle As String

#End Region
    'Constants
#Region "Constants"


    ''' <summary>
    ''' Grid column positions; they must follow the order of Columns.Add in BuildGrid, because
    ''' CellValidating, EditingControlShowing and the select buttons address columns by these
    ''' numbers.
    ''' </summary>
    Private Const _GRD_IMPORT As Integer = 0
    Private Const _GRD_PAYROLL As Integer = 1
    Private Const _GRD_DEFERRED As Integer = 2
    Private Const _GRD_START As Integer = 3
    Private Const _GRD_END As Integer = 4
    Private Const _GRD_PAID As Integer = 5
    Private Const _GRD_DAYS As Integer = 6
    Private Const _GRD_HOURS As Integer = 7
    Private Const _GRD_WEEKS As Integer = 8
    Private Const _GRD_LOCAL_USE As Integer = 9

    ''' <summary>
    ''' Each name is both the grid column name and the column name in _PayScheduleGridDT, and
    ''' BuildGrid's DataPropertyName lines pair them by that shared name.
    ''' </summary>
    Private Const _GRD_IMPORT_NAME As String = "Import"
    Private Const _GRD_PAYROLL_NAME As String = "Payroll"
    Private Const _GRD_DEFERRED_NAME As String = "Deferred"
    Private Const _GRD_START_NAME As String = "Start"
    Private Const _GRD_END_NAME As String = "End"
    Private Const _GRD_PAID_NAME As String = "Paid"
    Private Const _GRD_DAYS_NAME As String = "Days"
    Private Const _GRD_HOURS_NAME As String = "Hours"
    Private Const _GRD_WEEKS_NAME As String = "Weeks"
    Private Const _GRD_LOCAL_USE_NAME As String = "Local_Use"

#End Region
#Region "Public Events"
    ''' <summary>
    ''' Raised only by Save; s is the whole grid table and location is the Value of the chosen
    ''' insert-location row, "B" or "T".
    ''' </summary>
    Public Event ReturnData(ByVal s As DataTable, ByVal location As String)
#End Region

    ' Shared variables and properties
#Region "Shared Variables and Functions"
    ''' <summary>
    ''' Shared across all instances; in this class it is only written by HandleTimeout, which resets
    ''' it to False.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As QSSNetBase.QSSSocketProxy
#End Region
    ' Public properties and methods
#Region "Public Properties"
    ''' <summary>
    ''' Storing a value also mirrors it into the status strip's DirtyPanel, "*" when dirty and blank
    ''' otherwise; any error during that update is swallowed.
    ''' </summary>
    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal Value As Boolean)
            Try
                ' A display-mode form can never become dirty: assigning True here stores False.
                If Mode = QSSEnumerations.DATA_FORM_MODE.ADMS_DISPLAY_MODE Then
                    Value = False
                End If
                _Dirty = Value
                ' Before SetUpStatusStrips runs, only the field is set and no panel is touched.
                If _SSManager IsNot Nothing Then
                    If _SSManager.UpperStatusStrip.Items("DirtyPanel") IsNot Nothing Then
                        If _Dirty Then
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

    Property Title() As String
        Get
            Return _MyTitle
        End Get
        Set(ByVal Value As String)
            _MyTitle = Value
        End Set
    End Property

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
    ''' When SecurityID is present, Title becomes the trimmed Description and SecurityID, e.g. "Pay
    ''' Schedules " and "PS  " give "Pay Schedules (PS)"; otherwise Title keeps its old value.
    ''' </summary>
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal value As CMasterfile)
            _MasterFile = value
            If value.SecurityID IsNot Nothing Then
                Title = Trim(value.Description) & " (" & Trim(value.SecurityID) & ")"
            End If
        End Set
    End Property

    Friend Property Mode() As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal value As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
            _Mode = value
        End Set
    End Property

#End Region

#Region "Public Methods"

#End Region
#Region "New Methods"

    ''' <summary>
    ''' dtSib must carry "Key" and "Description" columns, since BuildDT binds qcmbPaySchedules to
    ''' them and txtFY_Validated refills them.
    ''' </summary>
    Public Sub New(ByVal strFY As String, ByVal dtSib As DataTable)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        txtFY.Text = strFY
        _Siblings = dtSib
    End Sub

#End Region
    ' Form level variable Declarations
#Region "Form Level Variable Declarations"

    ''' <summary>
    ''' True while Setdata or LoadSiblings run, so the schedule combo's SelectedIndexChanged handler
    ''' ignores changes made by code.
    ''' </summary>
    Private _FormLoading As Boolean = False
    Dim _DDLoading As Boolean = False
    ''' <summary>
    ''' Six elements (0 to 5) of server records; GetComplicatedMasterFileRecord fills them, and
    ''' Setdata reads at most the first five.
    ''' </summary>
    Private _PaySchedule(5) As PERPAY.M_PAY_SCHEDULE
    Private _LastVerifyError As String = ""
    Private _Siblings As DataTable
    ''' <summary>
    ''' Data source of qgrdPayrolls, one row per payroll period; this table is what ReturnData hands
    ''' out.
    ''' </summary>
    Private _PayScheduleGridDT As New DataTable("_PayScheduleGrid")
    ''' <summary>
    ''' Lookup rows for the Deferred combo column; a cell's value must match one of their Value
    ''' entries.
    ''' </summary>
    Private _DeferredDT As New DataTable("_DeferredDT")
    ''' <summary>
    ''' Lookup rows for qcmbInsertLocation, whose selected Value becomes the location argument of
    ''' ReturnData.
    ''' </summary>
    Private _LoadLocationDT As New DataTable("_LoadLocationDT")
    Private _CurrentFormat As String = ""
    Private _boofromDelete As Boolean = False
    Private _booDeferredEntered As Boolean = False

#End Region
    'Form Events
#Region "Form Events"

    ''' <summary>
    ''' The prompt appears only for a dirty form in add or edit mode, and answering No cancels the
    ''' close. Save clears Dirty before calling Close, so returning data never prompts.
    ''' </summary>
    Private Sub frmPSImport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.Dirty = True Then
            If Me.Mode = QSSEnumerations.DATA_FORM_MODE.ADMS_ADD_MODE OrElse Me.Mode = QSSEnumerations.DATA_FORM_MODE.ADMS_EDIT_MODE Then
                'confirm that data should be abandoned
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & _
                                   "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        e.Cancel = True
                    End If
                End If
            End If
        End If
        ' Runs on every close attempt, including one the user just cancelled.
        SaveSettings()

    End Sub
    ''' <summary>
    ''' BuildDT has to come before BuildGrid, because the Deferred column and the grid bind to
    ''' tables that BuildDT creates the columns of; LoadBlankGrid then empties the bound table.
    ''' </summary>
    Private Sub frmPSImport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Pre Loading
        BuildDT()
        BuildGrid()
        LoadSettings()
        SetUpStatusStrips()
        SetupIcons()
        LoadBlankGrid()
        EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Adds the ten columns in the order fixed by the _GRD_ constants, binds the grid to
    ''' _PayScheduleGridDT, then restores the user's saved layout. It returns an empty string.
    ''' </summary>
    Private Function BuildGrid() As String
        Dim tempCell As DataGridViewComboBoxColumn
        With Me.qgrdPayrolls
            ' Starting from no columns is what makes each Columns.Add land at the index its
            ' constant names.
            .Columns.Clear()
            .AutoGenerateColumns = False
            .GlobalMoneyTextBox.DisplayZeroWhenEmpty = False
            .GlobalMoneyTextBox.DisplayDollarSign = True
            .GlobalMoneyTextBox.DisplayCommas = True
            .GlobalMoneyTextBox.MoneyPrecision = 4
            .GlobalMoneyTextBox.GridReturnUnformatted = False
            .GlobalMoneyTextBox.UnformattedLength = 15
            .GlobalMoneyTextBox.AllowNegativeNumbers = False

            ' Import is the only column not marked ReadOnly here, so ticking rows is the edit this
            ' grid offers.
            .Columns.Add(New DataGridViewCheckBoxColumn)
            .Columns(_GRD_IMPORT).Name = _GRD_IMPORT_NAME
            .Columns(_GRD_IMPORT).HeaderText = _GRD_IMPORT_NAME
            .Columns(_GRD_IMPORT).Visible = True
            .Columns(_GRD_IMPORT).Width = 50

            .Columns.Add(New GUI.Controls.QSSTextBoxColumn)
            .Columns(_GRD_PAYROLL).Name = _GRD_PAYROLL_NAME
            .Columns(_GRD_PAYROLL).HeaderText = _GRD_PAYROLL_NAME
            .Columns(_GRD_PAYROLL).ReadOnly = True
            .Columns(_GRD_PAYROLL).Visible = True
            .Columns(_GRD_PAYROLL).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_PAYROLL).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_PAYROLL).Width = 50

            ' Add Deferred Cell
            tempCell = New DataGridViewComboBoxColumn()

            ' The Deferred column can display only values found in _DeferredDT. BuildDT must run
            ' before this, as frmPSImport_Load does.
            tempCell.DataSource = _DeferredDT
            tempCell.DisplayMember = "Description"
            tempCell.ValueMember = "Value"

            .Columns.Add(tempCell)

            .Columns(_GRD_DEFERRED).Name = _GRD_DEFERRED_NAME
            .Columns(_GRD_DEFERRED).HeaderText = _GRD_DEFERRED_NAME
            .Columns(_GRD_DEFERRED).ReadOnly = True
            .Columns(_GRD_DEFERRED).Visible = True
            .Columns(_GRD_DEFERRED).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_DEFERRED).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_DEFERRED).Width = 150
            .Columns(_GRD_DEFERRED).DefaultCellStyle.Font = New Font("Courier New", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

            .Columns.Add(New GUI.Controls.QSSDateTimePicker2Column)
            .Columns(_GRD_START).Name = _GRD_START_NAME
            .Columns(_GRD_START).HeaderText = _GRD_START_NAME
            .Columns(_GRD_START).Width = 87
            .Columns(_GRD_START).ReadOnly = True
            .Columns(_GRD_START).Visible = True

            .Columns.Add(New GUI.Controls.QSSDateTimePicker2Column)
            .Columns(_GRD_END).Name = _GRD_END_NAME
            .Columns(_GRD_END).HeaderText = _GRD_END_NAME
            .Columns(_GRD_END).Width = 87
            .Columns(_GRD_END).ReadOnly = True
            .Columns(_GRD_END).Visible = True

            .Columns.Add(New GUI.Controls.QSSDateTimePicker2Column)
            .Columns(_GRD_PAID).Name = _GRD_PAID_NAME
            .Columns(_GRD_PAID).HeaderText = _GRD_PAID_NAME
            .Columns(_GRD_PAID).Width = 87
            .Columns(_GRD_PAID).ReadOnly = True
            .Columns(_GRD_PAID).Visible = True

            .Columns.Add(New GUI.Controls.QSSMoneyTextBoxColumn2)
            .Columns(_GRD_DAYS).Name = _GRD_DAYS_NAME
            .Columns(_GRD_DAYS).HeaderText = _GRD_DAYS_NAME
            .Columns(_GRD_DAYS).ReadOnly = True
            .Columns(_GRD_DAYS).Visible = True
            .Columns(_GRD_DAYS).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_DAYS).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_DAYS).Width = 50

            .Columns.Add(New GUI.Controls.QSSMoneyTextBoxColumn2)
            .Columns(_GRD_HOURS).Name = _GRD_HOURS_NAME
            .Columns(_GRD_HOURS).HeaderText = _GRD_HOURS_NAME
            .Columns(_GRD_HOURS).ReadOnly = True
            .Columns(_GRD_HOURS).Visible = True
            .Columns(_GRD_HOURS).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_HOURS).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_HOURS).Width = 50

            .Columns.Add(New GUI.Controls.QSSMoneyTextBoxColumn2)
            .Columns(_GRD_WEEKS).Name = _GRD_WEEKS_NAME
            .Columns(_GRD_WEEKS).HeaderText = _GRD_WEEKS_NAME
            .Columns(_GRD_WEEKS).ReadOnly = True
            .Columns(_GRD_WEEKS).Visible = True
            .Columns(_GRD_WEEKS).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_WEEKS).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_WEEKS).Width = 50

            .Columns.Add(New GUI.Controls.QSSTextBoxColumn)
            .Columns(_GRD_LOCAL_USE).Name = _GRD_LOCAL_USE_NAME
            .Columns(_GRD_LOCAL_USE).HeaderText = "Local Use"
            .Columns(_GRD_LOCAL_USE).ReadOnly = True
            .Columns(_GRD_LOCAL_USE).Visible = True
            .Columns(_GRD_LOCAL_USE).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_LOCAL_USE).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_LOCAL_USE).Width = 50

            ' With AutoGenerateColumns off, binding adds no extra columns; the DataPropertyName
            ' lines below attach each built column to the same-named table column.
            .DataSource = _PayScheduleGridDT
            .Columns(_GRD_IMPORT_NAME).DataPropertyName = _GRD_IMPORT_NAME
            .Columns(_GRD_PAYROLL_NAME).DataPropertyName = _GRD_PAYROLL_NAME
            .Columns(_GRD_DEFERRED_NAME).DataPropertyName = _GRD_DEFERRED_NAME
            .Columns(_GRD_START_NAME).DataPropertyName = _GRD_START_NAME
            .Columns(_GRD_END_NAME).DataPropertyName = _GRD_END_NAME
            .Columns(_GRD_PAID_NAME).DataPropertyName = _GRD_PAID_NAME
            .Columns(_GRD_HOURS_NAME).DataPropertyName = _GRD_HOURS_NAME
            .Columns(_GRD_DAYS_NAME).DataPropertyName = _GRD_DAYS_NAME
            .Columns(_GRD_WEEKS_NAME).DataPropertyName = _GRD_WEEKS_NAME
            .Columns(_GRD_LOCAL_USE_NAME).DataPropertyName = _GRD_LOCAL_USE_NAME

            ' Uses the key "qgrdPayScheduleImport", the same one SaveSettings writes, so widths
            ' and order a user changes come back on the next open.
            QSSNetBase.SaveCustomSettings.LoadGridSettings(qgrdPayrolls, True, True, False, "qgrdPayScheduleImport")
        End With
        Return ""
    End Function

    ''' <summary>
    ''' AcceptChanges after Clear leaves the table with no pending row changes.
    ''' </summary>
    Private Sub LoadBlankGrid()
        Try
            _PayScheduleGridDT.Rows.Clear()
        Catch ex As Exception
        End Try
        _PayScheduleGridDT.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Builds the grid table's columns and both lookup tables, then binds the two combo boxes. It
    ''' can run only once per instance, since adding a column name a DataTable already holds throws.
    ''' </summary>
    Private Function BuildDT() As String

        With _PayScheduleGridDT
            ' Only Import is typed (Boolean); the others are strings, so Setdata stores dates and
            ' formatted numbers as text.
            .Columns.Add(_GRD_IMPORT_NAME, GetType(Boolean))
            .Columns.Add(_GRD_PAYROLL_NAME)
            .Columns.Add(_GRD_DEFERRED_NAME)
            .Columns.Add(_GRD_START_NAME)
            .Columns.Add(_GRD_END_NAME)
            .Columns.Add(_GRD_PAID_NAME)
            .Columns.Add(_GRD_DAYS_NAME)
            .Columns.Add(_GRD_HOURS_NAME)
            .Columns.Add(_GRD_WEEKS_NAME)
            .Columns.Add(_GRD_LOCAL_USE_NAME)
        End With
        With _LoadLocationDT
            .Columns.Add("Value")
            .Columns.Add("Description")

            Dim newRow As DataRow = _LoadLocationDT.NewRow
            newRow.Item("Value") = "B"
            newRow.Item("Description") = "Bottom of Payroll Grid"
            .Rows.Add(newRow)

            newRow = _LoadLocationDT.NewRow
            newRow.Item("Value") = "T"
            newRow.Item("Description") = "Top of Payroll Grid"
            .Rows.Add(newRow)

            Me.qcmbInsertLocation.DataSource = _LoadLocationDT
            Me.qcmbInsertLocation.DisplayMember = "Description"
            Me.qcmbInsertLocation.ValueMember = "Value"
        End With
        With _DeferredDT
            .Columns.Add("Value")
            .Columns.Add("Description")

            ' The blank first row gives a match for payrolls whose deferral code is empty, so such
            ' cells can still show a value.
            Dim newRow As DataRow = _DeferredDT.NewRow
            newRow.Item("Value") = ""
            newRow.Item("Description") = ""
            .Rows.Add(newRow)

            newRow = _DeferredDT.NewRow
            newRow.Item("Value") = "N"
            newRow.Item("Description") = "No Deferral (N)"
            .Rows.Add(newRow)

            newRow = _DeferredDT.NewRow
            newRow.Item("Value") = "B"
            newRow.Item("Description") = "Benefits Only (B)"
            .Rows.Add(newRow)

            ' The third character of USERSEC_PAYCTL.Buffer picks the fourth option: "R" offers
            ' Refund (R), anything else offers Deferred (Y). A loaded code outside the offered
            ' values has no matching row in the Deferred column.
            If Mid(UserSecurityManager.USERSEC_PAYCTL.Buffer, 3, 1) = "R" Then
                newRow = _DeferredDT.NewRow
                newRow.Item("Value") = "R"
                newRow.Item("Description") = "Refund (R)"
                .Rows.Add(newRow)
            Else
                newRow = _DeferredDT.NewRow
                newRow.Item("Value") = "Y"
                newRow.Item("Description") = "Deferred (Y)"
                .Rows.Add(newRow)
            End If
        End With

        ' The combo lists the sibling schedules and is preselected from column 1 of the current
        ' row of the main form's master file grid, trimmed; if that lookup fails, the error is
        ' ignored and the default selection stays.
        With Me.qcmbPaySchedules
            .Clear()
            .DataSource = _Siblings
            .ValueMember = "Key"
            .DisplayMember = "Description"
            Try
                .SelectedValue = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim
            Catch ex As Exception
            End Try
        End With

        Return ""
    End Function

    ''' <summary>
    ''' Bound to both the toolbar button and the menu item.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbSave.Click, mnuSave.Click
        Save()
    End Sub
    ''' <summary>
    ''' The wait-cursor test blocks a second exit while a close is in progress; Finally restores the
    ''' cursor even if closing is cancelled.
    ''' </summary>
    Private Sub tsbExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbExit.Click, mnuExit.Click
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
    ''' Removes rows without AcceptChanges and without touching Dirty.
    ''' </summary>
    Private Sub tsbClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuClear.Click, tsbClearGrid.Click
        Try
            _PayScheduleGridDT.Rows.Clear()
        Catch ex As Exception
        End Try

    End Sub
    Private Sub tsbPrintScreen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbPrintScreen.Click, mnuPrintScreen.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            QSSNetBase.QSSFormPrinter.PrintForm(Me, True, True)
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Ignored while a wait cursor shows or while code is loading. Edit mode leaves at once, so the
    ''' prompt below is reached only in add mode with a dirty form, where Yes empties the grid. The
    ''' Exit Sub lines inside Try still run Finally, which resets the cursor.
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qcmbPaySchedules.SelectedIndexChanged
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            If Me._FormLoading Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            If Me.Mode = QSSEnumerations.DATA_FORM_MODE.ADMS_EDIT_MODE Then Exit Sub
            If Me.Mode = QSSEnumerations.DATA_FORM_MODE.ADMS_ADD_MODE OrElse Me.Mode = QSSEnumerations.DATA_FORM_MODE.ADMS_EDIT_MODE Then
                'confirm that data should be abandoned
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf &
                          "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.Yes Then
                        LoadBlankGrid()
                        Me.Dirty = False
                    End If
                End If
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Stores the grid layout under the key BuildGrid reads back, then the form's own settings;
    ''' failures are ignored.
    ''' </summary>
    Private Sub SaveSettings()
        Try
            QSSNetBase.SaveCustomSettings.SaveGridSettings(qgrdPayrolls, True, True, True, "qgrdPayScheduleImport")
            QSSNetBase.SaveCustomSettings.SaveFormSettings(Me, "")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub LoadSettings()
        Try
            QSSNetBase.SaveCustomSettings.LoadFormSettings(Me, 890, 700, "")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' On success, it returns True after clearing Dirty and closing the form.
    ''' </summary>
    Private Function Save() As Object Implements _IComplicatedMasterFile.Save
        Try
            Me.ValidateChildren()
            ' The whole grid table is passed, unticked rows included, so the handler must filter
            ' on the Import column, which BuildDT makes Boolean (its other columns default to
            ' String). The location is "B" or "T" from
            ' _LoadLocationDT. With no location selected, ToString throws and Save returns False
            ' without closing.
            RaiseEvent ReturnData(_PayScheduleGridDT, Me.qcmbInsertLocation.SelectedValue.ToString)
            Me.Dirty = False
            Me.Close()
            Return True
        Catch ex As Exception
            ' The form stays open with the message in the status label, and the cursor is reset
            ' because a failure can leave a wait cursor behind.
            DisplayMessage("The data was not returned.")
            Me.Cursor = Cursors.Default
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Runs child-control validation and always reports success; msg is left unchanged.
    ''' </summary>
    Private Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        Me.ValidateChildren()
        Return True
    End Function
    ''' <summary>
    ''' Walks only the form's direct controls. Text boxes other than txtFY are emptied. Each combo
    ''' box tries "", then " ", then "0", and stops at the first that selects an item; a
    ''' SelectedValue of Nothing means the last try matched none.
    ''' </summary>
    Private Sub ClearScreen()
        Try
            Dim ctl As Control
            For Each ctl In Me.Controls
                Select Case TypeName(ctl)
                    Case "QSSTextBox"
                        If ctl.Name <> "txtFY" Then
                            ctl.Text = ""
                        End If
                    Case "QSSComboBox"
                        Dim cbo As GUI.Controls.QSSComboBox = CType(ctl, GUI.Controls.QSSComboBox)
                        Try
                            cbo.SelectedValue = ""
                        Catch ex As Exception
                        End Try
                        If cbo.SelectedValue Is Nothing Then
                            Try
                                cbo.SelectedValue = " "
                            Catch ex As Exception
                            End Try
                            If cbo.SelectedValue Is Nothing Then
                                Try
                                    cbo.SelectedValue = "0"
                                Catch ex As Exception
                                End Try
                            End If
                        End If
                    Case "QSSCheckBox"
                        CType(ctl, GUI.Controls.QSSCheckBox).Checked = False
                End Select
            Next
            ctl = Nothing
        Catch ex As Exception
        End Try
    End Sub

    Private Sub EnableDisableFields()

    End Sub

#End Region
    'Form Functions
#Region "Form Functions"
    ''' <summary>
    ''' Shows the mode text on the status strip when the manager exists, and clears Dirty for
    ''' display mode.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As QSSEnumerations.DATA_FORM_MODE)
        Try
            _SSManager.DataAccessModePanel.Text = modGlobal.ModeString(datamode)
        Catch ex As Exception
        End Try
        If datamode = QSSEnumerations.DATA_FORM_MODE.ADMS_DISPLAY_MODE Then
            Dirty = False
        End If
    End Sub
    ''' <summary>
    ''' Creates the status strip manager; until this runs, Dirty changes are not shown. The caption
    ''' combines the title with the user's district number and the current district name.
    ''' </summary>
    Private Sub SetUpStatusStrips()
        _SSManager = New QSSSystem.QSSNetBase.QSSStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, QSSEnumerations.QSSStatusStripMode.Normal, Mode)
        ssStatus.BringToFront()
        CoreRoutines.SetupFormCaption(Me, _MyTitle, QSSClass.UserDiNo & " - " & modGlobal.CurrentDistRecord.Name, "HR Suite")
    End Sub
    Private Sub SetupIcons()
        Me.Icon = QSSNetBase.QSSGlobal.GetQSSIcon("icoQSSPERSONNEL24")
        Me.mnuList.Image = QSSNetBase.QSSGlobal.GetQSSIcon("icoBINOCULR24").ToBitmap
        Me.tsbList.Image = QSSNetBase.QSSGlobal.GetQSSIcon("icoBINOCULR24").ToBitmap
        Me.mnuSave.Image = QSSNetBase.QSSGlobal.GetQSSIcon("icoGO2LEFTRETURN_24").ToBitmap
        Me.tsbSave.Image = QSSNetBase.QSSGlobal.GetQSSIcon("icoGO2LEFTRETURN_24").ToBitmap
        Me.tsbSave.ToolTipText = "Return Data - [F9]"
        Me.mnuExit.Image = QSSNetBase.QSSGlobal.GetQSSIcon("icoEXITS24").ToBitmap
        Me.tsbExit.ToolTipText = "Close/Cancel - [F12]"
        Me.tsbExit.Image = QSSNetBase.QSSGlobal.GetQSSIcon("icoEXITS24").ToBitmap
        Me.mnuClear.Image = QSSNetBase.QSSGlobal.GetQSSIcon("icoERASE24").ToBitmap
        Me.tsbClearGrid.ToolTipText = "Clear Grid - [Shift + F1]"
        Me.tsbClearGrid.Image = QSSNetBase.QSSGlobal.GetQSSIcon("icoERASE24").ToBitmap
        Me.mnuPrintScreen.Image = QSSNetBase.QSSGlobal.GetQSSIcon("icoPRINTSCREEN24").ToBitmap
        Me.tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        Me.tsbPrintScreen.Image = QSSNetBase.QSSGlobal.GetQSSIcon("icoPRINTSCREEN24").ToBitmap
        Me.tsbGridOutput.ToolTipText = "Grid Output [Shift + F11]"
        Me.tsbGridOutput.Image = QSSNetBase.QSSGlobal.GetQSSIcon("icoTABLE24").ToBitmap
        Me.mnuGridOutput.Image = QSSNetBase.QSSGlobal.GetQSSIcon("icoTABLE24").ToBitmap
    End Sub

    ''' <summary>
    ''' Builds "ID-date-time": the ID is trimmed and the integer time is left-padded to eight digits
    ''' before formatting, e.g. 93000 becomes "00093000". Any error returns an empty string.
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Integer) As String
        Dim strAuditInfo As String = ""
        Try
            strAuditInfo = strID.Trim + "-" + modGlobal.getMMDDYYYYDateFromDate(strDate) + "-" + modGlobal.GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))
        Catch ex As Exception
        End Try
        Return strAuditInfo
    End Function

    ''' <summary>
    ''' Messages go to the status label; if the label is missing, nothing happens.
    ''' </summary>
    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            If Me.tslStatus Is Nothing Then Exit Sub
            tslStatus.Text = pstrMessage
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The record key is "00", the year text and the selected schedule key; e.g. year text "AB" and
    ''' key "K1" give "00ABK1", read with record type "PS  " (two trailing spaces). The grid and the
    ''' record array are reset first, so each load replaces rows instead of appending.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Try
            Dim RecCallInfo As New GlobalServerCalls.RecordCall
            _PayScheduleGridDT.Rows.Clear()
            ReDim _PaySchedule(5)

            With RecCallInfo
                .District = QSSNetBase.QSSClass.UserDiNo
                .FY = QSSNetBase.QSSClass.UserYear
                .MFKey = "00" + txtFY.Text + qcmbPaySchedules.SelectedValue.ToString
                .MFID = "PS  "
                .RC_AdditionalData = ""
            End With
            Dim strResponse As String = GlobalServerCalls.CallForMasterfileRecord(RecCallInfo, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)
            ' "03" means records came back. _LastMFRecord holds them back to back, each
            ' _LastMFParm4_2 characters long, so with a length of 500 and three records the slices
            ' start at 0, 500 and 1000. A parse error stops the loop and keeps the records already
            ' read.
            Select Case strResponse
                Case "03"
                    Try
                        For i As Integer = 0 To CInt(GlobalServerCalls._LastMFNumRecs) - 1
                            _PaySchedule(i) = _PaySchedule(i).FromString(GlobalServerCalls._LastMFRecord.Substring(i * CInt(GlobalServerCalls._LastMFParm4_2), CInt(GlobalServerCalls._LastMFParm4_2)), EntryPoint._MySocketProxy.ServerDataType)
                        Next
                    Catch ex As Exception
                    End Try

                ' "04" and every other code give the same status message and leave the array
                ' empty.
                Case "04"
                    DisplayMessage("Server did not respond")
                Case Else
                    DisplayMessage("Server did not respond")
            End Select

            ' The grid is filled only when the first record's MpsYrNo was set.
            If Not IsNothing(_PaySchedule(0).MpsYrNo) Then
                Setdata(Nothing)
            End If
        Catch ex As Exception
        End Try
        EnableDisableFields()
    End Sub
    ''' <summary>
    ''' Fetches one record by key with the master file's SecurityID as record type and parses only
    ''' the first record, GetSize characters long. It returns True when MpsYrNo was set, and False
    ''' on any other response or any error.
    ''' </summary>
    Public Function DoesRecordExist(ByVal key As String) As Boolean
        Try
            Dim RecCallInfo As New GlobalServerCalls.RecordCall
            ' This local hides the form's _PaySchedule array, so the check leaves the loaded
            ' records untouched.
            Dim _PaySchedule As New PERPAY.M_PAY_SCHEDULE



            With RecCallInfo
                .District = QSSNetBase.QSSClass.UserDiNo
                .FY = QSSNetBase.QSSClass.UserYear
                .MFKey = key
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With
            Dim strResponse As String = GlobalServerCalls.CallForMasterfileRecord(RecCallInfo, GlobalServerCalls.MFOption.MF_OPTION_GET, True, 0, 0)
            Select Case strResponse
                Case "03"
                    Try
                        _PaySchedule = New PERPAY.M_PAY_SCHEDULE
                        _PaySchedule = _PaySchedule.FromString(GlobalServerCalls._LastMFRecord.Substring(0, PERPAY.M_PAY_SCHEDULE.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                    Catch ex As Exception
                    End Try
            End Select

            If Not IsNothing(_PaySchedule.MpsYrNo) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Only raises and lowers _FormLoading; pstrSibs and pblnReload are not read.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Try
            Me._FormLoading = True
        Catch ex As Exception
        Finally
            Me._FormLoading = False
        End Try
    End Sub

    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord

    End Sub
    ''' <summary>
    ''' pvarData is not read; rows come from the form's _PaySchedule array. Each of the first five
    ''' records carries up to 13 payroll slots, so at most 5 × 13 = 65 rows, which is also the row
    ''' cap tested below and in qcmdLoad_Click.
    ''' </summary>
    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Try
            Me._FormLoading = True
            Me._DDLoading = True
            For i As Integer = 0 To 4
                With Me._PaySchedule(i)
                    ' The first record whose sequence number is Nothing or "00" ends the whole
                    ' load, even if later records hold data.
                    If .MpsSeqNo Is Nothing Then Exit For
                    If .MpsSeqNo = "00" Then Exit For
                    If _PayScheduleGridDT.Rows.Count >= 65 Then Exit For
                    For j As Integer = 0 To 12
                        ' Within a record, the first empty payroll ends that record's rows.
                        If .MpsPayroll(j) = "" Then Exit For
                        Dim NewRow As DataRow = _PayScheduleGridDT.NewRow
                        ' Every loaded row starts ticked for import.
                        NewRow.Item(_GRD_IMPORT_NAME) = True
                        NewRow.Item(_GRD_PAYROLL_NAME) = .MpsPayroll(j)
                        NewRow.Item(_GRD_DEFERRED_NAME) = .MpsPayDefer(j)
                        NewRow.Item(_GRD_START_NAME) = .MpsDateStart(j)
                        NewRow.Item(_GRD_END_NAME) = .MpsDateEnd(j)
                        NewRow.Item(_GRD_PAID_NAME) = .MpsDatePaid(j)
                        ' Zero shows as a blank cell; other values use "N2", so 7.5 becomes "7.50"
                        ' and 1234.5 becomes "1,234.50" under a culture that groups with commas.
                        If .MpsPayHours(j) = 0 Then
                            NewRow.Item(_GRD_HOURS_NAME) = ""
                        Else
                            NewRow.Item(_GRD_HOURS_NAME) = .MpsPayHours(j).ToString("N2")
                        End If
                        If .MpsPayDays(j) = 0 Then
                            NewRow.Item(_GRD_DAYS_NAME) = ""
                        Else
                            NewRow.Item(_GRD_DAYS_NAME) = .MpsPayDays(j).ToString("N2")
                        End If
                        If .MpsPayWeeks(j) = 0 Then
                            NewRow.Item(_GRD_WEEKS_NAME) = ""
                        Else
                            NewRow.Item(_GRD_WEEKS_NAME) = .MpsPayWeeks(j).ToString("N2")
                        End If
                        NewRow.Item(_GRD_LOCAL_USE_NAME) = .MpsUserField(j)
                        _PayScheduleGridDT.Rows.Add(NewRow)
                        If _PayScheduleGridDT.Rows.Count >= 65 Then Exit For
                    Next
                End With
            Next
        Catch ex As Exception
        Finally
            ' Loading data does not count as a change, so Dirty is cleared; qcmdLoad_Click sets
            ' the field again after this returns.
            Me.Dirty = False
            Me._FormLoading = False
        End Try

    End Sub

    ''' <summary>
    ''' Shared, so it can be attached without a form instance; it detaches itself from the timeout
    ''' notification and then clears the shared processing flag.
    ''' </summary>
    Friend Shared Sub HandleTimeout(ByVal sender As Object)
        Try
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception
        End Try
        frmPSImport._IsProcessing = False

    End Sub
    ''' <summary>
    ''' Joins the text of whichever of txtCode1 to txtCode5 sit directly on the form, each padded to
    ''' four characters, e.g. "AB" and "C" give "AB  C   ". Missing boxes are skipped, and longer
    ''' text is not cut.
    ''' </summary>
    Private Function GetCurrentCode() As String
        Dim strLookupCode As String = ""
        For i As Integer = 1 To 5
            Dim tbName As String = "txtCode" + i.ToString
            If Me.Controls.ContainsKey(tbName) Then
                Dim tb As GUI.Controls.QSSTextBox = CType(Me.Controls(tbName), GUI.Controls.QSSTextBox)
                strLookupCode += tb.Text.PadRight(4, " "c)
            End If
        Next
        Return strLookupCode
    End Function

    Private Sub qgrdPayrolls_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles qgrdPayrolls.CellValueChanged
        _Dirty = True

    End Sub

    ''' <summary>
    ''' Ends the edit, then for Days, Hours and Weeks copies the money editing control's formatted
    ''' value into the cell; if the editing control is not that type, the error is ignored.
    ''' </summary>
    Private Sub qgrdPayrolls_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles qgrdPayrolls.CellValidating
        qgrdPayrolls.EndEdit()
        Select Case e.ColumnIndex
            Case _GRD_DAYS, _GRD_HOURS, _GRD_WEEKS
                Try
                    Dim FYGridMoneyControl As GUI.Controls.QSSMoneyTextBoxEditingControl = DirectCast(CType(sender, GUI.Controls.QSSGridNET).EditingControl, GUI.Controls.QSSMoneyTextBoxEditingControl)
                    Me.qgrdPayrolls.SetCellValue(e.ColumnIndex, e.RowIndex, FYGridMoneyControl.FormattedValue)
                Catch ex As Exception
                End Try
        End Select

    End Sub

    ''' <summary>
    ''' Loading is refused once the grid has 65 rows, the most Setdata can produce. The form is then
    ''' marked changed so that closing asks first in add or edit mode.
    ''' </summary>
    Private Sub qcmdLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qcmdLoad.Click
        If qgrdPayrolls.RowCount < 65 Then
            GetComplicatedMasterFileRecord()
            _Dirty = True
        End If
    End Sub

    ''' <summary>
    ''' Ticks Import on every grid row; btnUnselectAll_Click below is the same loop with False.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim i As Integer
        For i = 0 To Me.qgrdPayrolls.RowCount - 1
            qgrdPayrolls.Item(_GRD_IMPORT, i).Value = True
        Next
        _Dirty = True
    End Sub

    Private Sub btnUnselectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnselectAll.Click
        Dim i As Integer
        For i = 0 To Me.qgrdPayrolls.RowCount - 1
            qgrdPayrolls.Item(_GRD_IMPORT, i).Value = False
        Next
        _Dirty = True
    End Sub

    Private Sub txtFY_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFY.TextChanged
    End Sub

    ''' <summary>
    ''' Limits each editable column. Payroll takes two numeric digits. Days and Weeks allow up to
    ''' 999.99, which fits the six-character limit, and Hours allows up to 9999.99 in seven
    ''' characters, all with two decimals and no negatives.
    ''' </summary>
    Private Sub qgrdPayrolls_EditingControlShowing(sender As Object, e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles qgrdPayrolls.EditingControlShowing
        Select Case qgrdPayrolls.CurrentCell.ColumnIndex
            Case _GRD_PAYROLL
                Dim tb As GUI.Controls.QSSTextBoxEditingControl = TryCast(e.Control, GUI.Controls.QSSTextBoxEditingControl)
                tb.MaxLength = 2
                tb.ContentSpec = QSSEnumerations.QSSTextSpec.NumericOnly
                tb.AllowNegativeNumbers = False
            Case _GRD_DAYS, _GRD_WEEKS
                Dim tb As GUI.Controls.QSSMoneyTextBoxEditingControl = TryCast(e.Control, GUI.Controls.QSSMoneyTextBoxEditingControl)
                tb.DisplayZeroWhenEmpty = False
                tb.DisplayDollarSign = False
                tb.DisplayCommas = False
                tb.MoneyPrecision = 2
                tb.MaxAmount = 999.99
                tb.MaxLength = 6
                tb.AllowNegativeNumbers = False
            Case _GRD_HOURS
                Dim tb As GUI.Controls.QSSMoneyTextBoxEditingControl = TryCast(e.Control, GUI.Controls.QSSMoneyTextBoxEditingControl)
                tb.DisplayZeroWhenEmpty = False
                tb.DisplayDollarSign = False
                tb.DisplayCommas = False
                tb.MoneyPrecision = 2
                tb.MaxAmount = 9999.99
                tb.MaxLength = 7
                tb.AllowNegativeNumbers = False
        End Select
    End Sub

    ''' <summary>
    ''' Prints the grid contents, from the toolbar or the menu.
    ''' </summary>
    Private Sub tsbGridOutput_Click(sender As System.Object, e As System.EventArgs) Handles mnuGridOutput.Click, tsbGridOutput.Click
        qgrdPayrolls.PrintGrid()
    End Sub

    Private Sub txtFY_Validated(sender As System.Object, e As System.EventArgs) Handles txtFY.Validated
        ' Must get all schedules for this year. sorting for y/n was done on the master pick
        Dim strList() As String
        ' Asks for every schedule of the typed year with record type "PS  "; each returned string
        ' is a fixed-width entry.
        strList = GlobalServerCalls.CallForMasterFileData("PS  ", QSSNetBase.QSSClass.UserDiNo, txtFY.Text, "", "", "", "", "", True)
        Dim dtRow As DataRow
        With _Siblings
            Try
                ' _Siblings is the table passed to the constructor (the caller passes a copy); it is
                ' cleared and refilled here.
                .Rows.Clear()
            Catch ex As Exception
            End Try
            ' Only entries starting with "D" become rows. Key is characters 6 to 11 and
            ' Description adds " - " and the trimmed characters 14 to 43; e.g. characters 6 to 11
            ' "ABC123" and a name "Monthly" give Key "ABC123" and Description "ABC123 - Monthly".
            For i As Integer = 0 To UBound(strList)
                ' must test if nothing is retruned.
                If Mid(strList(i), 1, 1) = "D" Then
                    dtRow = .NewRow()
                    dtRow("Key") = Mid(strList(i), 6, 6)
                    dtRow("Description") = Mid(strList(i), 6, 6) & " - " & Trim(Mid(strList(i), 14, 30))
                    .Rows.Add(dtRow)
                End If
            Next
        End With
        _Siblings.AcceptChanges()
        ' Sorting through a DataView and ToTable creates a new table, so _Siblings no longer
        ' refers to the table given to the constructor, and later refills do not reach it.
        Dim dv As New DataView(_Siblings, Nothing, "Key ASC", DataViewRowState.CurrentRows)
        _Siblings = dv.ToTable
        _Siblings.AcceptChanges()
        ' Rebinding is needed because the combo still points at the old, unsorted table.
        qcmbPaySchedules.DataSource = _Siblings
        qcmbPaySchedules.ValueMember = "Key"
        qcmbPaySchedules.DisplayMember = "Description"
    End Sub
#End Region
End Class
