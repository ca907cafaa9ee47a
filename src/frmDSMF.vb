' Edits deduction schedule master records: a header of fiscal year, schedule code, name and class,
' plus a grid of payroll lines with employer and employee factors and flags. The grid is bound to
' a string-only DataTable. Setdata fills that table from sequence records of 13 lines each, and
' SaveData packs it back into such records for a single add, update or delete call. Navigation
' moves the main form's master-file grid, whose current row supplies the key to load, while
' _FormLoading stops the sibling combo from reloading mid-load. Mode sets which controls are
' enabled, and Dirty drives the abandon-changes prompts.
Option Explicit On

Imports TELTANORSystem
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase

Partial Public Class frmDSMF
    Implements _IComplicatedMasterFile

#Region "Class Constants"

    ''' <summary>
    ''' Master-file descriptor supplied by the caller. Its SecurityID is the master-file ID sent
    ''' with every server get and save, so it must be set before the form loads or saves a record.
    ''' </summary>
    Private _MasterFile As CMasterfile
    ''' <summary>
    ''' Created in SetUpStatusStrips and Nothing until then. The Dirty setter and SetFormMode check
    ''' for that and skip their panel updates.
    ''' </summary>
    Private _SSManager As TELTANORStatusStripManager
    ''' <summary>
    ''' Current data mode (none, add new, edit current record). It decides the enabled controls in
    ''' EnableDisableFields, whether SaveData adds or updates, and whether the abandon-changes
    ''' prompt appears.
    ''' </summary>
    Private _Mode As TELTANOREnumerations.DATA_FORM_MODE
    ''' <summary>
    ''' Backing field for Dirty. Several event handlers set it directly, which marks the form
    ''' changed without refreshing the status strip's '*' marker.
    ''' </summary>
    Private _Dirty As Boolean
    Private _MyTitle As String
    ''' <summary>
    ''' Shared by every instance of the form; HandleTimeout clears it.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSocketProxy
    ''' <summary>
    ''' True while a record or the sibling list is being loaded or navigated to.
    ''' cboSiblings_SelectedIndexChanged returns at once while it is set, so selection changes made
    ''' in code do not start a second load.
    ''' </summary>
    Private _FormLoading As Boolean = False

    Private _DDLoading As Boolean = False
    ''' <summary>
    ''' When True and the form opens in add mode, Load starts with an empty grid instead of loading
    ''' the main form's current record.
    ''' </summary>
    Private _ModeAddNoPreload As Boolean = False
    Private _InitialRow As Integer

    ''' <summary>
    ''' Server records for the current schedule, one per sequence number, each holding up to 13
    ''' payroll lines. Reallocated with six default slots before every load and save.
    ''' </summary>
    Private _DedSchedule() As M_DED_SCHEDULE
    Private _LastVerifyError As String = ""
    ''' <summary>
    ''' Key/description table bound to cboSiblings, rebuilt by LoadSiblings.
    ''' </summary>
    Private _Siblings As DataTable
    ''' <summary>
    ''' Data source for qgrdDedSchedule. BuildDT adds its columns without a type, so every value is
    ''' stored as a string, including the check box flags, which become 'True' or 'False'.
    ''' </summary>
    Private _DedScheduleData As New DataTable("_DedScheduleData")

    ''' <summary>
    ''' Zero-padded payroll codes collected by VerifyData for the server check. Sized to the grid's
    ''' row count, with only the first entries filled, one for each non-blank row.
    ''' </summary>
    Private PRCodes() As String
    Private _CurrentFormat As String = ""

    ''' <summary>
    ''' Raised by tsbDelete_Click for the duration of its SaveData call. It makes SaveData skip
    ''' verification and send a delete instead of an add or update.
    ''' </summary>
    Private _boofromDelete As Boolean = False

#End Region


#Region "Constants"

    ''' <summary>
    ''' Column positions in qgrdDedSchedule. They must match the order in which BuildGrid adds the
    ''' columns, because SaveData, VerifyData and the grid events read and style cells by these
    ''' indexes.
    ''' </summary>
    Const _GRD_PAYROLL As Integer = 0
    Const _GRD_PAYROLL_FLAG As Integer = 1
    Const _GRD_EMPR_FACTOR As Integer = 2
    Const _GRD_EMPR_FLAG As Integer = 3
    Const _GRD_EMPE_FACTOR As Integer = 4
    Const _GRD_EMPE_FLAG As Integer = 5
    Const _GRD_LOCAL_USE As Integer = 6

    ''' <summary>
    ''' Column names shared by the grid and _DedScheduleData; BuildDT and BuildGrid use them to bind
    ''' each grid column to the table column of the same name. 'Payroll' and 'Payroll_Flag' are also
    ''' written literally in the SetNumberofPayrolls filter, so renaming them means changing that
    ''' filter too.
    ''' </summary>
    Const _GRD_PAYROLL_NAME As String = "Payroll"
    Const _GRD_PAYROLL_FLAG_NAME As String = "Payroll_Flag"
    Const _GRD_EMPR_FACTOR_NAME As String = "Employer Factor"
    Const _GRD_EMPR_FLAG_NAME As String = "Employer Flag"
    Const _GRD_EMPE_FACTOR_NAME As String = "Employee Factor"
    Const _GRD_EMPE_FLAG_NAME As String = "Employee Flag"
    Const _GRD_LOCAL_USE_NAME As String = "Local Use"

#End Region

#Region "Properties"

    ''' <summary>
    ''' Setting the master file also sets Title to the trimmed description followed by the trimmed
    ''' security ID in parentheses; description 'Sched ' and ID 'DS ' give 'Sched (DS)'. Title is
    ''' left unchanged when the ID is Nothing.
    ''' </summary>
    Friend Property MasterFile As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(value As CMasterfile)
            _MasterFile = value
            If Not (value.SecurityID Is Nothing) Then
                Title = Trim(value.Description) & " (" & Trim(value.SecurityID) & ")"
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting Dirty also updates the status strip's DirtyPanel, showing '*' when True and clearing
    ''' it when False. In mode none the value is forced to False, so a read-only form never reports
    ''' changes. Exceptions from the strip are swallowed.
    ''' </summary>
    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal value As Boolean)
            Try
                If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_NONE Then
                    value = False
                End If
                _Dirty = value
                If Not _SSManager Is Nothing AndAlso _SSManager.UpperStatusStrip.Items("DirtyPanel") IsNot Nothing Then
                    If _Dirty = True Then
                        _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                    Else
                        _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                    End If
                End If
            Catch ex As Exception
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Caption text used when SetUpStatusStrips sets the form caption, and as the title of the
    ''' abandon-changes prompts.
    ''' </summary>
    Public Property Title() As String
        Get
            Return _MyTitle
        End Get
        Set(ByVal value As String)
            _MyTitle = value
        End Set
    End Property

    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return _ModeAddNoPreload
        End Get
        Set(value As Boolean)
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

    ''' <summary>
    ''' A plain setter: changing Mode does not refresh the enabled controls, so EnableDisableFields
    ''' must be called afterwards.
    ''' </summary>
    Friend Property Mode() As TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal value As TELTANOREnumerations.DATA_FORM_MODE)
            _Mode = value
        End Set
    End Property
#End Region


    ''' <summary>
    ''' Prompts only when the form is dirty in add or edit mode, and answering No cancels the close.
    ''' SaveSettings runs either way, so grid and form layout are stored even when the close is
    ''' cancelled.
    ''' </summary>
    Private Sub frmDSMF_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Dirty Then
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD_NEW OrElse _
                       Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_EDIT_CURRENT_RECORD Then

                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & _
                    "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _
                    _MyTitle) = MsgBoxResult.No Then
                        e.Cancel = True
                    End If
                End If
            End If
        End If
        SaveSettings()
    End Sub

    ''' <summary>
    ''' BuildDT must run before BuildGrid, because BuildGrid binds the grid to _DedScheduleData and
    ''' maps each column to a table column that must already exist. EnableDisableFields runs last so
    ''' the controls reflect Mode after the record is loaded.
    ''' </summary>
    Private Sub frmDSMF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BuildDT()
        BuildGrid()
        LoadSettings()
        SetUpStatusStrips()
        SetupIcons()

        ' In add mode with ModeAddNoPreload the grid starts empty. Otherwise the code in column 1
        ' of the main form's current master-file row is selected in the sibling combo and its
        ' record is fetched.
        If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD_NEW AndAlso ModeAddNoPreload Then
            LoadBlankGrid()
        Else
            Dim sCode As String = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString()
            SetDropDowns(sCode)
        End If
        EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Creates the seven grid columns in _GRD_* order, binds the grid to _DedScheduleData and maps
    ''' each column by name. AutoGenerateColumns is turned off first so binding does not add a
    ''' second set of columns from the table. Saved grid settings are applied only after the columns
    ''' and bindings exist, so they act on the final column set. Returns an empty string.
    ''' </summary>
    Private Function BuildGrid() As String
        With Me.qgrdDedSchedule

            'clear columns
            .Columns.Clear()
            .AutoGenerateColumns = False
            ' These money settings format the factor columns for display: dollar sign, commas,
            ' four decimals, no negatives. While a cell is being edited,
            ' qgrdDedSchedule_EditingControlShowing applies stricter two-decimal settings instead.
            .GlobalMoneyTextBox.DisplayZeroWhenEmpty = False
            .GlobalMoneyTextBox.DisplayDollarSign = True
            .GlobalMoneyTextBox.DisplayCommas = True
            .GlobalMoneyTextBox.MoneyPrecision = 4
            .GlobalMoneyTextBox.GridReturnUnformatted = False
            .GlobalMoneyTextBox.UnformattedLength = 15
            .GlobalMoneyTextBox.AllowNegativeNumbers = False

            'setup grid with columns (Payroll/Flag/Empr Factor/Flag/Empr Factor/Flag/Local Use)
            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns.Item(_GRD_PAYROLL).Name = _GRD_PAYROLL_NAME
            .Columns.Item(_GRD_PAYROLL).HeaderText = _GRD_PAYROLL_NAME
            .Columns.Item(_GRD_PAYROLL).Visible = True
            .Columns.Item(_GRD_PAYROLL).Width = 50
            .Columns.Item(_GRD_PAYROLL).SortMode = DataGridViewColumnSortMode.NotSortable

            ' These check box columns are bound to string table columns. Their values therefore
            ' travel as the strings 'True' or 'False': SaveData converts them with CBool, and
            ' SetNumberofPayrolls filters them as text.
            .Columns.Add(New DataGridViewCheckBoxColumn)
            .Columns.Item(_GRD_PAYROLL_FLAG).Name = _GRD_PAYROLL_FLAG_NAME
            .Columns.Item(_GRD_PAYROLL_FLAG).HeaderText = "Flag"
            .Columns.Item(_GRD_PAYROLL_FLAG).Visible = True
            .Columns.Item(_GRD_PAYROLL_FLAG).Width = 35
            .Columns.Item(_GRD_PAYROLL_FLAG).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns.Item(_GRD_PAYROLL_FLAG).SortMode = DataGridViewColumnSortMode.NotSortable

            .Columns.Add(New TELTANORMoneyTextBoxColumn2)
            .Columns.Item(_GRD_EMPR_FACTOR).Name = _GRD_EMPR_FACTOR_NAME
            .Columns.Item(_GRD_EMPR_FACTOR).HeaderText = _GRD_EMPR_FACTOR_NAME
            .Columns.Item(_GRD_EMPR_FACTOR).Visible = True
            .Columns.Item(_GRD_EMPR_FACTOR).Width = 64
            .Columns.Item(_GRD_EMPR_FACTOR).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns.Item(_GRD_EMPR_FACTOR).SortMode = DataGridViewColumnSortMode.NotSortable

            .Columns.Add(New DataGridViewCheckBoxColumn)
            .Columns.Item(_GRD_EMPR_FLAG).Name = _GRD_EMPR_FLAG_NAME
            .Columns.Item(_GRD_EMPR_FLAG).HeaderText = "Disable"
            .Columns.Item(_GRD_EMPR_FLAG).Visible = True
            .Columns.Item(_GRD_EMPR_FLAG).Width = 50
            .Columns.Item(_GRD_EMPR_FLAG).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns.Item(_GRD_EMPR_FLAG).SortMode = DataGridViewColumnSortMode.NotSortable

            .Columns.Add(New TELTANORMoneyTextBoxColumn2)
            .Columns.Item(_GRD_EMPE_FACTOR).Name = _GRD_EMPE_FACTOR_NAME
            .Columns.Item(_GRD_EMPE_FACTOR).HeaderText = _GRD_EMPE_FACTOR_NAME
            .Columns.Item(_GRD_EMPE_FACTOR).Visible = True
            .Columns.Item(_GRD_EMPE_FACTOR).Width = 54
            .Columns.Item(_GRD_EMPE_FACTOR).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns.Item(_GRD_EMPE_FACTOR).SortMode = DataGridViewColumnSortMode.NotSortable

            .Columns.Add(New DataGridViewCheckBoxColumn)
            .Columns.Item(_GRD_EMPE_FLAG).Name = _GRD_EMPE_FLAG_NAME
            .Columns.Item(_GRD_EMPE_FLAG).HeaderText = "Disable"
            .Columns.Item(_GRD_EMPE_FLAG).Visible = True
            .Columns.Item(_GRD_EMPE_FLAG).Width = 50
            .Columns.Item(_GRD_EMPE_FLAG).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns.Item(_GRD_EMPE_FLAG).SortMode = DataGridViewColumnSortMode.NotSortable

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns.Item(_GRD_LOCAL_USE).Name = _GRD_LOCAL_USE_NAME
            .Columns.Item(_GRD_LOCAL_USE).HeaderText = _GRD_LOCAL_USE_NAME
            .Columns.Item(_GRD_LOCAL_USE).Visible = True
            .Columns.Item(_GRD_LOCAL_USE).Width = 100
            .Columns.Item(_GRD_LOCAL_USE).SortMode = DataGridViewColumnSortMode.NotSortable

            'load datagridview's datasource with datatable
            .DataSource = _DedScheduleData

            'map columns in datagridview to columns in datatable
            .Columns(_GRD_PAYROLL_NAME).DataPropertyName = _GRD_PAYROLL_NAME
            .Columns(_GRD_PAYROLL_FLAG_NAME).DataPropertyName = _GRD_PAYROLL_FLAG_NAME
            .Columns(_GRD_EMPR_FACTOR_NAME).DataPropertyName = _GRD_EMPR_FACTOR_NAME
            .Columns(_GRD_EMPR_FLAG_NAME).DataPropertyName = _GRD_EMPR_FLAG_NAME
            .Columns(_GRD_EMPE_FACTOR_NAME).DataPropertyName = _GRD_EMPE_FACTOR_NAME
            .Columns(_GRD_EMPE_FLAG_NAME).DataPropertyName = _GRD_EMPE_FLAG_NAME
            .Columns(_GRD_LOCAL_USE_NAME).DataPropertyName = _GRD_LOCAL_USE_NAME
        End With

        'now load grid with settings
        TELTANORNetBase.SaveCustomSettings.LoadGridSettings(Me.qgrdDedSchedule, True, True, False, "qgrdDedSchedule")
        Return ""
    End Function

    ''' <summary>
    ''' Empties the grid's table and commits, so Rows.Count afterwards is zero and no rows marked
    ''' deleted remain. SetDropDowns calls it before every fetch because Setdata only appends rows.
    ''' </summary>
    Private Sub LoadBlankGrid()
        Try
            _DedScheduleData.Rows.Clear()
        Catch
        End Try
        _DedScheduleData.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Adds the seven untyped (string) columns named by the _GRD_*_NAME constants. It is called
    ''' once, from Load; adding the same names to the table again would throw a duplicate-name
    ''' exception.
    ''' </summary>
    Private Function BuildDT() As String
        With _DedScheduleData
            'add columns to datatable
            .Columns.Add(_GRD_PAYROLL_NAME)
            .Columns.Add(_GRD_PAYROLL_FLAG_NAME)
            .Columns.Add(_GRD_EMPR_FACTOR_NAME)
            .Columns.Add(_GRD_EMPR_FLAG_NAME)
            .Columns.Add(_GRD_EMPE_FACTOR_NAME)
            .Columns.Add(_GRD_EMPE_FLAG_NAME)
            .Columns.Add(_GRD_LOCAL_USE_NAME)
        End With
        Return ""
    End Function

    ''' <summary>
    ''' The wait cursor doubles as a busy flag: each toolbar and menu handler exits at once if it is
    ''' already showing, which blocks a second click while an action runs. Saving is ignored in mode
    ''' none; otherwise the status message is cleared before SaveData reports its own result.
    ''' </summary>
    Private Sub tsbSave_Click(sender As Object, e As EventArgs) Handles mnuSave.Click, tsbSave.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_NONE Then
            Else
                DisplayMessage("")
                SaveData()
            End If
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Closing goes through frmDSMF_FormClosing, which may prompt and cancel the close.
    ''' </summary>
    Private Sub tsbExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click, tsbExit.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            Me.Close()
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' ClearScreen works only on the form's direct child controls, and the grid's rows are left as
    ''' they are.
    ''' </summary>
    Private Sub tsbClear_Click(sender As Object, e As EventArgs) Handles mnuClear.Click, tsbClear.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            ClearScreen()
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' After the OK/Cancel confirmation, the delete is sent through SaveData with _boofromDelete
    ''' raised. Verification is skipped, and the server call uses the delete option with the same
    ''' key construction as a save. SaveData catches its own exceptions, so the flag is reset
    ''' afterwards.
    ''' </summary>
    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles mnuDelete.Click, tsbDelete.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            If System.Windows.Forms.MessageBox.Show("Are you sure you want to delete this record?", TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
            Cursor = Cursors.WaitCursor
            _boofromDelete = True
            SaveData()
            _boofromDelete = False

        Catch ex As Exception

        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' All four navigation handlers follow one pattern. In add or edit mode a dirty form asks
    ''' before abandoning changes. The main form then moves its master-file grid and returns the new
    ''' row's code, and a non-blank code is loaded through SetDropDowns. _FormLoading is held True
    ''' meanwhile so the combo change made by SetDropDowns does not start a second load, and Finally
    ''' restores it.
    ''' </summary>
    Private Sub tsbFirst_Click(sender As Object, e As EventArgs) Handles mnuFirst.Click, tsbFirst.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Dim sTemp As String
        Try
            Cursor = Cursors.WaitCursor
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD_NEW OrElse _
                   Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_EDIT_CURRENT_RECORD Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & _
                        "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _
                        _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            _FormLoading = True
            sTemp = EntryPoint._mainForm.GoToFirstRow(1)
            If sTemp.Trim() <> "" Then
                SetDropDowns(sTemp)
            End If
        Catch ex As Exception

        Finally
            Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as tsbFirst_Click, moving the main grid back one row; nothing is loaded when the
    ''' returned code is blank.
    ''' </summary>
    Private Sub tsbPrevious_Click(sender As Object, e As EventArgs) Handles mnuPrevious.Click, tsbPrevious.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Dim sTemp As String
        Try
            Cursor = Cursors.WaitCursor
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD_NEW OrElse _
                   Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_EDIT_CURRENT_RECORD Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & _
                        "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _
                        _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            _FormLoading = True
            sTemp = EntryPoint._mainForm.GoToPreviousRow(1)
            If sTemp.Trim() <> "" Then
                SetDropDowns(sTemp)
            End If
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as tsbFirst_Click, moving the main grid forward one row; nothing is loaded when
    ''' the returned code is blank.
    ''' </summary>
    Private Sub tsbNext_Click(sender As Object, e As EventArgs) Handles mnuNext.Click, tsbNext.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Dim sTemp As String
        Try
            Cursor = Cursors.WaitCursor
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD_NEW OrElse _
                   Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_EDIT_CURRENT_RECORD Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & _
                        "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _
                        _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            _FormLoading = True
            sTemp = EntryPoint._mainForm.GoToNextRow(1)

            If sTemp.Trim() <> "" Then
                SetDropDowns(sTemp)
            End If
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as tsbFirst_Click, moving the main grid to its last row; nothing is loaded when
    ''' the returned code is blank.
    ''' </summary>
    Private Sub tsbLast_Click(sender As Object, e As EventArgs) Handles mnuLast.Click, tsbLast.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Dim sTemp As String
        Try
            Cursor = Cursors.WaitCursor
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD_NEW OrElse _
                   Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_EDIT_CURRENT_RECORD Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & _
                        "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _
                        _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            _FormLoading = True
            sTemp = EntryPoint._mainForm.GoToLastRow(1)

            If sTemp.Trim() <> "" Then
                SetDropDowns(sTemp)
            End If
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Prints an image of the form; the wait cursor blocks repeat clicks until the call returns.
    ''' </summary>
    Private Sub tsbPrintScreen_Click(sender As Object, e As EventArgs) Handles mnuPrintScreen.Click, tsbPrintScreen.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            TELTANORFormPrinter.PrintForm(Me, True, True)
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Loads the schedule chosen in the sibling combo. It is ignored while _FormLoading is set, and
    ''' in add mode, where the combo must not replace the record being entered. A dirty edit asks
    ''' before abandoning changes.
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSiblings.SelectedIndexChanged
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            If _FormLoading Then
                Exit Sub
            Else
                Cursor = Cursors.WaitCursor
                If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD_NEW Then
                    Exit Sub
                End If
                If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD_NEW OrElse _
                        Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_EDIT_CURRENT_RECORD Then
                    If Dirty Then
                        If MsgBox("The data on the form has been changed." & vbCrLf & _
                                    "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _
                                    _MyTitle) = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If
                End If
                ' The main form's grid is moved to the chosen code first, because
                ' GetComplicatedMasterFileRecord reads the key from that grid's current row.
                EntryPoint._mainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString(), 1)
                SetDropDowns(cboSiblings.SelectedValue.ToString())
            End If
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Selects holdValue in the combo, clears the grid and fetches the record. The clear must come
    ''' before the fetch, since Setdata appends rows to whatever the table already holds. Returns an
    ''' empty string.
    ''' </summary>
    Private Function SetDropDowns(holdValue As String) As String
        cboSiblings.SelectedValue = holdValue

        LoadBlankGrid()
        GetComplicatedMasterFileRecord()

        Return ""
    End Function

    ''' <summary>
    ''' Stores grid and form layout, the grid under the 'qgrdDedSchedule' key that BuildGrid reads
    ''' back. Failures are ignored so closing is never blocked.
    ''' </summary>
    Private Sub SaveSettings()
        Try
            TELTANORNetBase.SaveCustomSettings.SaveGridSettings(Me.qgrdDedSchedule, True, True, True, "qgrdDedSchedule")
            TELTANORNetBase.SaveCustomSettings.SaveFormSettings(Me, "")
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Restores saved form settings. Errors are ignored so the form still opens.
    ''' </summary>
    Private Sub LoadSettings()
        Try
            TELTANORNetBase.SaveCustomSettings.LoadFormSettings(Me, 890, 700, "")
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Packs the grid into sequence records and sends them as one add, update or delete. It returns
    ''' False in mode none, on failed verification, on a duplicate key in add mode, when the server
    ''' save fails, or on any exception; an exception also shows 'The record was not saved.'. It
    ''' returns True after a successful save and clears Dirty.
    ''' </summary>
    Private Function SaveData() As Object Implements _IComplicatedMasterFile.Save
        SaveData = False
        Try
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_NONE Then Return False
            Dim strMsg As String
            If Not _boofromDelete Then

                If Not VerifyData(strMsg) Then Return False
            End If

            ' Determine if add or update and perform necessary checks
            Dim sTempKey As String
            Dim iOption As GlobalServerCalls.MFOption
            ' The key is '00', the fiscal year left-padded to two digits, the schedule code
            ' right-padded to two characters, then '01'. For year '5' and schedule 'A' it is
            ' '0005A 01'. The save below sends the same key as MFKey.
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD_NEW Then
                'uid is seq no
                sTempKey = "00" & txtFiscalYear.Text.PadLeft(2, "0") & txtDeductionSchedule.Text.PadRight(2, " ") & "01"
                If DoesRecordExist(sTempKey) Then
                    DisplayMessage("This record already exists")
                    Cursor = Cursors.Default
                    Return False
                End If
            End If

            ReDim _DedSchedule(5) 'change to 6 since there's 68 grid lines only instead of 78
            ' One sequence record is built per 13 grid rows, blank rows included. For example, 20
            ' rows give Ceiling(20/13) = 2 records, and an empty grid still produces one record so
            ' the header is saved.
            Dim intNumSeqRecs As Integer = CInt(Math.Ceiling(qgrdDedSchedule.RowCount / 13))
            If intNumSeqRecs = 0 Then intNumSeqRecs = 1
            Dim iGrdRow As Integer = 0
            Dim iData As Integer = 0
            Dim i As Integer = 0
            Dim s As Integer = 0
            Dim sData As String = ""

            ' iGrdRow carries the grid position from one record to the next, and iData the slot
            ' within the current record. Blank payroll rows are skipped without using a slot. When
            ' a record's 13th slot is filled, the inner loop exits and the next record resumes at
            ' the following grid row.
            For s = 0 To intNumSeqRecs - 1
                With _DedSchedule(s)
                    ' ReDim (13) gives 14 elements, indexes 0 to 13; the loop below fills at most
                    ' indexes 0 to 12.
                    ReDim .MdsPayroll(13)
                    ReDim .MdsPayrollFlag(13)
                    ReDim .MdsEmprFactor(13)
                    ReDim .MdsEmpeFactor(13)
                    ReDim .MdsUserField(13)
                    ' Every record carries '00' here and a two-digit sequence number starting at
                    ' '01', so the first record matches the MFKey built below.
                    .MdsDiNo = "00"
                    .MdsSeqNo = (s + 1).ToString().PadLeft(2, "0")
                    .MdsDedSched = txtDeductionSchedule.Text
                    .MdsYrNo = txtFiscalYear.Text.PadLeft(2, "0")
                    .MdsDedSchedDesc = txtName.Text
                    ' Class code: 'R' for regular, 'S' for supplemental, otherwise 'B', which also
                    ' covers the case where no button is checked.
                    If rbRegular.Checked Then
                        .MdsClass = "R"
                    ElseIf rbSupplemental.Checked Then
                        .MdsClass = "S"
                    Else
                        .MdsClass = "B"
                    End If


                    For i = iGrdRow To qgrdDedSchedule.RowCount - 1
                        iGrdRow = i + 1
                        If qgrdDedSchedule.Item(_GRD_PAYROLL, i).Value.ToString() <> "" Then
                            .MdsPayroll(iData) = qgrdDedSchedule.Item(_GRD_PAYROLL, i).Value.ToString().PadLeft(2, "0")
                            ' Check box values arrive as the strings 'True' or 'False', or as
                            ' empty. A checked box is stored as 'I' and anything else as an empty
                            ' string; the employer and employee flags below use the same mapping.
                            If qgrdDedSchedule.Item(_GRD_PAYROLL_FLAG, i).Value.ToString() = "" Then
                                .MdsPayrollFlag(iData) = ""
                            Else
                                .MdsPayrollFlag(iData) = IIf(CBool(qgrdDedSchedule.Item(_GRD_PAYROLL_FLAG, i).Value.ToString()), "I", "").ToString()
                            End If

                            .MdsUserField(iData) = qgrdDedSchedule.Item(_GRD_LOCAL_USE, i).Value.ToString()

                            ' Empty factor cells, including zeros that cell validation has blanked
                            ' out, are saved as 0. Other values go through CDbl, so non-numeric
                            ' text throws and the save ends in the Catch.
                            If qgrdDedSchedule.Item(_GRD_EMPR_FACTOR, i).Value.ToString() = "" Then
                                .MdsEmprFactor(iData) = 0
                            Else
                                .MdsEmprFactor(iData) = CDbl(qgrdDedSchedule.Item(_GRD_EMPR_FACTOR, i).Value.ToString())
                            End If

                            If qgrdDedSchedule.Item(_GRD_EMPE_FACTOR, i).Value.ToString() = "" Then
                                .MdsEmpeFactor(iData) = 0
                            Else
                                .MdsEmpeFactor(iData) = CDbl(qgrdDedSchedule.Item(_GRD_EMPE_FACTOR, i).Value.ToString())
                            End If

                            ' Employer and employee disable flags are separate numbered fields per
                            ' slot rather than arrays, so slot iData picks the field: slot 0 uses
                            ' flag 1, and slot 12 uses flag 13.
                            Select Case iData
                                Case 0
                                    If qgrdDedSchedule.Item(_GRD_EMPR_FLAG_NAME, i).Value.ToString() = "" Then
                                        .MdsEmprFlag1 = ""
                                    Else
                                        .MdsEmprFlag1 = IIf(CBool(qgrdDedSchedule.Item(_GRD_EMPR_FLAG_NAME, i).Value.ToString()), "I", "").ToString()
                                    End If

                                    If qgrdDedSchedule.Item(_GRD_EMPE_FLAG_NAME, i).Value.ToString() = "" Then
                                        .MdsEmpeFlag1 = ""
                                    Else
                                        .MdsEmpeFlag1 = IIf(CBool(qgrdDedSchedule.Item(_GRD_EMPE_FLAG_NAME, i).Value.ToString()), "I", "").ToString()
                                    End If

                                Case 1
                                    If qgrdDedSchedule.Item(_GRD_EMPR_FLAG_NAME, i).Value.ToString() = "" Then
                                        .MdsEmprFlag2 = ""
                                    Else
                                        .MdsEmprFlag2 = IIf(CBool(qgrdDedSchedule.Item(_GRD_EMPR_FLAG_NAME, i).Value.ToString()), "I", "").ToString()
                                    End If

                                    If qgrdDedSchedule.Item(_GRD_EMPE_FLAG_NAME, i).Value.ToString() = "" Then
                                        .MdsEmpeFlag2 = ""
                                    Else
                                        .MdsEmpeFlag2 = IIf(CBool(qgrdDedSchedule.Item(_GRD_EMPE_FLAG_NAME, i).Value.ToString()), "I", "").ToString()
                                    End If

                                Case 2
                                    If qgrdDedSchedule.Item(_GRD_EMPR_FLAG_NAME, i).Value.ToString() = "" Then
                                        .MdsEmprFlag3 = ""
                                    Else
                                        .MdsEmprFlag3 = IIf(CBool(qgrdDedSchedule.Item(_GRD_EMPR_FLAG_NAME, i).Value.ToString()), "I", "").ToString()
                                    End If

                                    If qgrdDedSchedule.Item(_GRD_EMPE_FLAG_NAME, i).Value.ToString() = "" Then
                                        .MdsEmpeFlag3 = ""
                                    Else
                                        .MdsEmpeFlag3 = IIf(CBool(qgrdDedSchedule.Item(_GRD_EMPE_FLAG_NAME, i).Value.ToString()), "I", "").ToString()

                                    End If

                                Case 3
                                    If qgrdDedSchedule.Item(_GRD_EMPR_FLAG_NAME, i).Value.ToString() = "" Then
                                        .MdsEmprFlag4 = ""
                                    Else
                                        .MdsEmprFlag4 = IIf(CBool(qgrdDedSchedule.Item(_GRD_EMPR_FLAG_NAME, i).Value.ToString()), "I", "").ToString()
                                    End If

                                    If qgrdDedSchedule.Item(_GRD_EMPE_FLAG_NAME, i).Value.ToString() = "" Then
                                        .MdsEmpeFlag4 = ""
                                    Else
                                        .MdsEmpeFlag4 = IIf(CBool(qgrdDedSchedule.Item(_GRD_EMPE_FLAG_NAME, i).Value.ToString()), "I", "").ToString()
                                    End If

                                Case 4
                                    If qgrdDedSchedule.Item(_GRD_EMPR_FLAG_NAME, i).Value.ToString() = "" Then
                                        .MdsEmprFlag5 = ""
                                    Else
                                        .MdsEmprFlag5 = IIf(CBool(qgrdDedSchedule.Item(_GRD_EMPR_FLAG_NAME, i).Value.ToString()), "I", "").ToString()
                                    End If

                                    If qgrdDedSchedule.Item(_GRD_EMPE_FLAG_NAME, i).Value.ToString() = "" Then
                                        .MdsEmpeFlag5 = ""
                                    Else
                                        .MdsEmpeFlag5 = IIf(CBool(qgrdDedSchedule.Item(_GRD_EMPE_FLAG_NAME, i).Value.ToString()), "I", "").ToString()
                                    End If

                                Case 5
                                    If qgrdDedSchedule.Item(_GRD_EMPR_FLAG_NAME, i).Value.ToString() = "" Then
                                        .MdsEmprFlag6 = ""
                                    Else
                                        .MdsEmprFlag6 = IIf(CBool(qgrdDedSchedule.Item(_GRD_EMPR_FLAG_NAME, i).Value.ToString()), "I", "").ToString()
                                    End If

                                    If qgrdDedSchedule.Item(_GRD_EMPE_FLAG_NAME, i).Value.ToString() = "" Then
                                        .MdsEmpeFlag6 = ""
                                    Else
                                        .MdsEmpeFlag6 = IIf(CBool(qgrdDedSchedule.Item(_GRD_EMPE_FLAG_NAME, i).Value.ToString()), "I", "").ToString()
                                    End If

                                Case 6
                                    If qgrdDedSchedule.Item(_GRD_EMPR_FLAG_NAME, i).Value.ToString() = "" Then
                                        .MdsEmprFlag7 = ""
                                    Else
                                        .MdsEmprFlag7 = IIf(CBool(qgrdDedSchedule.Item(_GRD_EMPR_FLAG_NAME, i).Value.ToString()), "I", "").ToString()
                                    End If

                                    If qgrdDedSchedule.Item(_GRD_EMPE_FLAG_NAME, i).Value.ToString() = "" Then
                                        .MdsEmpeFlag7 = ""
                                    Else
                                        .MdsEmpeFlag7 = IIf(CBool(qgrdDedSchedule.Item(_GRD_EMPE_FLAG_NAME, i).Value.ToString()), "I", "").ToString()
                                    End If

                                Case 7
                                    If qgrdDedSchedule.Item(_GRD_EMPR_FLAG_NAME, i).Value.ToString() = "" Then
                                        .MdsEmprFlag8 = ""
                                    Else
                                        .MdsEmprFlag8 = IIf(CBool(qgrdDedSchedule.Item(_GRD_EMPR_FLAG_NAME, i).Value.ToString()), "I", "").ToString()
                                    End If

                                    If qgrdDedSchedule.Item(_GRD_EMPE_FLAG_NAME, i).Value.ToString() = "" Then
                                        .MdsEmpeFlag8 = ""
                                    Else
                                        .MdsEmpeFlag8 = IIf(CBool(qgrdDedSchedule.Item(_GRD_EMPE_FLAG_NAME, i).Value.ToString()), "I", "").ToString()
                                    End If

                                Case 8
                                    If qgrdDedSchedule.Item(_GRD_EMPR_FLAG_NAME, i).Value.ToString() = "" Then
                                        .MdsEmprFlag9 = ""
                                    Else
                                        .MdsEmprFlag9 = IIf(CBool(qgrdDedSchedule.Item(_GRD_EMPR_FLAG_NAME, i).Value.ToString()), "I", "").ToString()
                                    End If

                                    If qgrdDedSchedule.Item(_GRD_EMPE_FLAG_NAME, i).Value.ToString() = "" Then
                                        .MdsEmpeFlag9 = ""
                                    Else
                                        .MdsEmpeFlag9 = IIf(CBool(qgrdDedSchedule.Item(_GRD_EMPE_FLAG_NAME, i).Value.ToString()), "I", "").ToString()
                                    End If

                                Case 9
                                    If qgrdDedSchedule.Item(_GRD_EMPR_FLAG_NAME, i).Value.ToString() = "" Then
                                        .MdsEmprFlag10 = ""
                                    Else
                                        .MdsEmprFlag10 = IIf(CBool(qgrdDedSchedule.Item(_GRD_EMPR_FLAG_NAME, i).Value.ToString()), "I", "").ToString()
                                    End If

                                    If qgrdDedSchedule.Item(_GRD_EMPE_FLAG_NAME, i).Value.ToString() = "" Then
                                        .MdsEmpeFlag10 = ""
                                    Else
                                        .MdsEmpeFlag10 = IIf(CBool(qgrdDedSchedule.Item(_GRD_EMPE_FLAG_NAME, i).Value.ToString()), "I", "").ToString()
                                    End If

                                Case 10
                                    If qgrdDedSchedule.Item(_GRD_EMPR_FLAG_NAME, i).Value.ToString() = "" Then
                                        .MdsEmprFlag11 = ""
                                    Else
                                        .MdsEmprFlag11 = IIf(CBool(qgrdDedSchedule.Item(_GRD_EMPR_FLAG_NAME, i).Value.ToString()), "I", "").ToString()
                                    End If

                                    If qgrdDedSchedule.Item(_GRD_EMPE_FLAG_NAME, i).Value.ToString() = "" Then
                                        .MdsEmpeFlag11 = ""
                                    Else
                                        .MdsEmpeFlag11 = IIf(CBool(qgrdDedSchedule.Item(_GRD_EMPE_FLAG_NAME, i).Value.ToString()), "I", "").ToString()
                                    End If

                                Case 11
                                    If qgrdDedSchedule.Item(_GRD_EMPR_FLAG_NAME, i).Value.ToString() = "" Then
                                        .MdsEmprFlag12 = ""
                                    Else
                                        .MdsEmprFlag12 = IIf(CBool(qgrdDedSchedule.Item(_GRD_EMPR_FLAG_NAME, i).Value.ToString()), "I", "").ToString()
                                    End If

                                    If qgrdDedSchedule.Item(_GRD_EMPE_FLAG_NAME, i).Value.ToString() = "" Then
                                        .MdsEmpeFlag12 = ""
                                    Else
                                        .MdsEmpeFlag12 = IIf(CBool(qgrdDedSchedule.Item(_GRD_EMPE_FLAG_NAME, i).Value.ToString()), "I", "").ToString()
                                    End If

                                Case 12
                                    If qgrdDedSchedule.Item(_GRD_EMPR_FLAG_NAME, i).Value.ToString() = "" Then
                                        .MdsEmprFlag13 = ""
                                    Else
                                        .MdsEmprFlag13 = IIf(CBool(qgrdDedSchedule.Item(_GRD_EMPR_FLAG_NAME, i).Value.ToString()), "I", "").ToString()
                                    End If

                                    If qgrdDedSchedule.Item(_GRD_EMPE_FLAG_NAME, i).Value.ToString() = "" Then
                                        .MdsEmpeFlag13 = ""
                                    Else
                                        .MdsEmpeFlag13 = IIf(CBool(qgrdDedSchedule.Item(_GRD_EMPE_FLAG_NAME, i).Value.ToString()), "I", "").ToString()
                                    End If

                            End Select
                            ' With 14 non-blank rows, the 13th fills slot 12, iData resets, and
                            ' record 2 receives the 14th row in slot 0.
                            iData += 1

                            If iData >= 13 Then
                                iGrdRow = i + 1
                                iData = 0
                                Exit For
                            End If
                        End If
                    Next

                    ' Each record is serialised in the server's data type and appended, so sData
                    ' holds the records in sequence order.
                    sData &= .AsString(EntryPoint._MySocketProxy.ServerDataType)
                End With
            Next

            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD_NEW Then
                iOption = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                iOption = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If
            ' A delete overrides the add/update choice made from Mode.
            If _boofromDelete Then
                iOption = GlobalServerCalls.MFOption.MF_OPTION_DELETE
            End If

            ' code is the year and schedule joined without padding, unlike MFKey, which uses the
            ' same padded key as the duplicate check.
            Dim myData As New ComplexMasterFileData
            myData.mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " ")
            myData.mstrDistrict = TELTANORClass.UserDiNo.PadLeft(2, "0")
            myData.mstrFY = TELTANORClass.UserYear.PadLeft(2, "0")
            myData.code = txtFiscalYear.Text & txtDeductionSchedule.Text
            myData.MFKey = "00" & txtFiscalYear.Text.PadLeft(2, "0") & txtDeductionSchedule.Text.PadRight(2, " ") & "01"
            myData.mstrRecordToSave = sData
            Dim rcdSave As GlobalServerCalls.MFOption = iOption
            Dim mstrPassMaster As CMasterfile = MasterFile
            Dim mstrChildForm As Form = Me
            ' When SaveRecord reports failure, no status message is set here and Dirty stays as it
            ' was.
            If Not myData.SaveRecord(rcdSave, mstrPassMaster, mstrChildForm) Then ' '01c7de Dec,9,2003
                Cursor = Cursors.Default
                Return False
            End If
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD_NEW Then
                DisplayMessage("Add complete.")
            ElseIf _boofromDelete Then
                DisplayMessage("Delete complete.")
            Else
                DisplayMessage("Update complete.")
            End If
            Dirty = False 'Jan17,2003
            Cursor = Cursors.Default
            Return True
        Catch Ex As Exception
            DisplayMessage("The record was not saved.")
            Cursor = Cursors.Default
            Return False
        End Try
    End Function

    ''' <summary>
    ''' ValidateChildren runs first so values still held in editing controls are validated before
    ''' they are read. Required fields are checked in order, with focus moved to the first missing
    ''' one. Every non-blank payroll code is then sent to the server for confirmation. Any exception
    ''' yields False.
    ''' </summary>
    Private Function VerifyData(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        Me.ValidateChildren()

        Try
            If Trim(txtDeductionSchedule.Text) = "" Then
                DisplayMessage("Deduction Schedule Code is required")
                txtDeductionSchedule.Focus()
                Return False
            End If
            If Trim(txtName.Text) = "" Then
                DisplayMessage("Name is required")
                txtName.Focus()
                Return False
            End If
            If Trim(txtFiscalYear.Text) = "" Then
                DisplayMessage("Year is required")
                txtFiscalYear.Focus()
                Return False
            End If

            ReDim PRCodes(0 To qgrdDedSchedule.RowCount - 1)
            Dim n As Integer = 0
            Dim i As Integer = 0
            For i = 0 To qgrdDedSchedule.RowCount - 1
                If qgrdDedSchedule.Item(_GRD_PAYROLL, i).Value.ToString() <> "" Then
                    PRCodes(n) = qgrdDedSchedule.Item(_GRD_PAYROLL, i).Value.ToString().PadLeft(2, "0")
                    n += 1
                End If
            Next

            If n > 0 Then
                ' Answers are matched to rows by position. n counts only non-blank rows, so the
                ' nth answer belongs to the nth non-blank payroll cell. A code is accepted when
                ' its answer's third character is 'Y'.
                Dim stAnswer() As String = GlobalServerCalls.CallForPayrolls(txtFiscalYear.Text.PadLeft(2, "0"), PRCodes)
                Dim bValidCode As Boolean = False
                n = 0
                For i = 0 To qgrdDedSchedule.RowCount - 1
                    If qgrdDedSchedule.Item(_GRD_PAYROLL, i).Value.ToString() <> "" Then
                        ' A rejected code paints its payroll cell red and sets bValidCode, which
                        ' here records that an invalid code was found. Accepted and blank rows
                        ' lose any earlier red by taking the flag cell's back colour.
                        If Mid(stAnswer(n), 3, 1) <> "Y" Then
                            qgrdDedSchedule.Rows(i).Cells(0).Style.BackColor = Color.Red
                            bValidCode = True
                        Else
                            qgrdDedSchedule.Rows(i).Cells(0).Style.BackColor = qgrdDedSchedule.Rows(i).Cells(1).Style.BackColor
                        End If
                        n += 1
                    Else
                        qgrdDedSchedule.Rows(i).Cells(0).Style.BackColor = qgrdDedSchedule.Rows(i).Cells(1).Style.BackColor
                    End If
                Next

                If bValidCode Then
                    DisplayMessage("Please change the invalid Payroll codes marked red")
                    qgrdDedSchedule.Focus()
                    Return False
                End If

            End If

        Catch Ex As Exception
            Return False
        End Try

        _LastVerifyError = ""
        Return True
    End Function

    ''' <summary>
    ''' Clears header controls by type name: text boxes are emptied except one named txtFY, and
    ''' check boxes are unchecked. Each combo is set to the first of '', ' ' or '0' that it accepts.
    ''' Only controls placed directly on the form are visited.
    ''' </summary>
    Private Sub ClearScreen()
        Try
            Dim ctlMe As Control
            For Each ctlMe In Me.Controls
                Select Case TypeName(ctlMe)
                    Case "TELTANORTextBox"
                        If ctlMe.Name = "txtFY" Then
                            'leave it
                        Else
                            ctlMe.Text = ""
                        End If

                    Case "TELTANORComboBox"
                        With DirectCast(ctlMe, TELTANORComboBox)
                            Try
                                .SelectedValue = ""
                            Catch Ex As Exception
                            End Try
                            ' SelectedValue still Nothing after an attempt is taken as the combo
                            ' not accepting that value, so the next candidate is tried.
                            If .SelectedValue Is Nothing Then
                                Try
                                    .SelectedValue = " "
                                Catch Ex As Exception
                                End Try
                                If .SelectedValue Is Nothing Then
                                    Try
                                        .SelectedValue = "0"
                                    Catch Ex As Exception
                                    End Try
                                End If
                            End If
                        End With

                    Case "TELTANORCheckBox"
                        DirectCast(ctlMe, TELTANORCheckBox).Checked = False

                End Select

            Next
        Catch Ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Applies Mode to the controls. Add mode enables the key fields and Clear, and turns off
    ''' Delete and navigation. Edit mode locks the key fields and enables navigation according to
    ''' the main form's position. Mode none disables every control except tool and menu strips, then
    ''' re-enables the grid read-only and the sibling combo so records can still be browsed.
    ''' </summary>
    Private Sub EnableDisableFields()
        Try
            Select Case Mode
                Case TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD_NEW
                    tslAudit.Visible = False
                    mnuDelete.Enabled = False 'May09,01
                    tsbDelete.Enabled = False 'May09,01
                    mnuFirst.Enabled = False 'May09,01
                    tsbFirst.Enabled = False 'May09,01
                    mnuPrevious.Enabled = False 'May09,01
                    tsbPrevious.Enabled = False 'May09,01
                    mnuNext.Enabled = False 'May09,01
                    tsbNext.Enabled = False 'May09,01
                    mnuLast.Enabled = False 'May09,01
                    tsbLast.Enabled = False 'May09,01
                    mnuClear.Enabled = True 'Jan09,02
                    tsbClear.Enabled = True 'Jan09,02

                    'make key fields editable
                    Me.txtFiscalYear.Enabled = True
                    Me.txtDeductionSchedule.Enabled = True

                Case TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_EDIT_CURRENT_RECORD
                    mnuClear.Enabled = False 'Jan09,2002
                    tsbClear.Enabled = False 'Jan09,2002
                    ' First and Previous are off when the main form is on its first row, and Next
                    ' and Last when it is on its last row.
                    mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow() 'May09,01
                    tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow() 'May09,01
                    mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow() 'May09,01
                    tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow() 'May09,01
                    mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow() 'May09,01
                    tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow() 'May09,01
                    mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow() 'May09,01
                    tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow() 'May09,01
                    Me.txtFiscalYear.Enabled = False
                    Me.txtDeductionSchedule.Enabled = False


                Case TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_NONE
                    mnuSave.Enabled = False 'May09,01
                    tsbSave.Enabled = False 'May09,01
                    mnuDelete.Enabled = False 'Jan08,2002
                    tsbDelete.Enabled = False 'Jan08,2002
                    mnuClear.Enabled = False 'May09,01
                    tsbClear.Enabled = False 'May09,01
                    mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow() 'May09,01
                    tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow() 'May09,01
                    mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow() 'May09,01
                    tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow() 'May09,01
                    mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow() 'May09,01
                    tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow() 'May09,01
                    mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow() 'May09,01
                    tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow() 'May09,01

                    Dim oCtl As Control
                    For Each oCtl In Me.Controls
                        If Not TypeOf oCtl Is ToolStrip Then
                            If Not TypeOf oCtl Is MenuStrip Then
                                oCtl.Enabled = False
                            End If
                        End If
                    Next
                    Me.qgrdDedSchedule.Enabled = True
                    qgrdDedSchedule.Editable = False
                    Me.cboSiblings.Enabled = True

            End Select
        Catch Ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows the mode's text in the status strip's mode panel when a strip exists, and clears Dirty
    ''' in mode none. Mode itself is not changed.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As TELTANOREnumerations.DATA_FORM_MODE)
        Try
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch
        End Try
        If datamode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_NONE Then 'Jan11
            Dirty = False
        End If
    End Sub

    ''' <summary>
    ''' Creates _SSManager, so it must run before Dirty can show its marker. The caption combines
    ''' Title with the user's district number and the current district record's name.
    ''' </summary>
    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORStatusStripManager(Me)

        _SSManager.SetUpStatusStrips( _
              True, True, True, False, _
              True, _
              True, False, True, True, TELTANOREnumerations.TELTANORStatusStripMode.TELTANOR_PaneSystemDefault, Me.Mode) '97A517 Aug14,2008

        ssStatus.BringToFront()

        TELTANORNetBase.CoreRoutines.SetupFormCaption(Me, _MyTitle, _
                    TELTANORNetBase.TELTANORClass.UserDiNo & " - " & modGlobal.CurrentDistRecord.Name, "TELTANOR/OASIS")
    End Sub

    ''' <summary>
    ''' Loads the form icon and the toolbar and menu images, and sets the shortcut hints shown as
    ''' tooltips.
    ''' </summary>
    Private Sub SetupIcons()
        Me.Icon = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")

        mnuSave.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap()
        tsbSave.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap()
        tsbSave.ToolTipText = "Save - [F9]"

        mnuExit.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap()
        tsbExit.ToolTipText = "Close/Cancel - [F12]"
        tsbExit.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap()

        mnuClear.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap()
        tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        tsbClear.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap()

        mnuDelete.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap()
        tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        tsbDelete.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap()

        mnuFirst.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap()
        tsbFirst.ToolTipText = "First - [Shift + F5]"
        tsbFirst.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap()

        mnuNext.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap()
        tsbNext.ToolTipText = "Next - [F6]"
        tsbNext.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap()

        mnuPrevious.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap()
        tsbPrevious.ToolTipText = "Previous - [F5]"
        tsbPrevious.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap()

        mnuLast.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap()
        tsbLast.ToolTipText = "Last - [Shift + F6]"
        tsbLast.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap()

        mnuPrintScreen.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap()
        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap()

        qcmdAddLine.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCREATE24").ToBitmap()
        qcmdRemoveLine.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap()

    End Sub

    ''' <summary>
    ''' Builds the audit text 'id-date-time' from the trimmed id, the date as formatted by
    ''' getMMDDYYYYDateFromDate, and the time, which is padded to eight digits before formatting;
    ''' time 93015 becomes '00093015'. Any error returns an empty string.
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, _
                          ByVal strDate As Date, _
                          ByVal strTime As Integer) As String
        Dim CreateAuditInfoRet As String

        CreateAuditInfoRet = ""
        Try
            CreateAuditInfoRet = strID.Trim & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & GetTimeFormatted(CStr(strTime).PadLeft(8, "0"))
        Catch Ex As Exception
        End Try
        Return CreateAuditInfoRet
    End Function

    ''' <summary>
    ''' Writes to the status label, and an empty string clears it. Does nothing if the label does
    ''' not exist.
    ''' </summary>
    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            If tslStatus Is Nothing Then Exit Sub
            tslStatus.Text = pstrMessage
        Catch Ex As Exception
        End Try
    End Sub


    'This is called internally by the form and by the main form to provide this one with
    'a specific record to display.
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        ' Fetches the current schedule's sequence records and shows them. EnableDisableFields runs
        ' at the end whether or not the fetch succeeded.
        Try
            Dim minfo As New GlobalServerCalls.RecordCall
            ' Reset to default slots so a failed fetch leaves no data from the previous record,
            ' and Setdata then does not run.
            ReDim _DedSchedule(5)
            With minfo
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear

                If Not IsNothing(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow())) Then
                    .MFKey = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(EntryPoint._mainForm.qgrdMasterFileData.ColumnCount - 1, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString()
                Else
                    .MFKey = ""
                    ' Used when column 0 of the main grid's current row is Nothing. The key is
                    ' rebuilt from '00', the user's year padded to two digits, the trimmed combo
                    ' value and '01'; the code itself is not padded here.
                    .MFKey = "00" & TELTANORClass.UserYear.PadLeft(2, "0") & Trim(cboSiblings.SelectedValue.ToString()) & "01"
                End If

                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""

            End With
            Dim s As String
            s = GlobalServerCalls.CallForMasterfileRecord(minfo, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)
            Select Case s
                ' On '03' the reply in _LastMFRecord is cut into records of _LastMFRecordSize
                ' characters, rounding the count up; a reply three record-sizes long yields 3
                ' records. Parse errors are swallowed, keeping whatever was parsed before them.
                Case "03"
                    Try
                        Dim intSizeOf As Integer = CInt(GlobalServerCalls._LastMFRecordSize)
                        Dim NoOfRecords As Integer = CInt(Math.Ceiling(GlobalServerCalls._LastMFRecord.Length / intSizeOf))

                        ReDim _DedSchedule(5)
                        For i As Integer = 0 To NoOfRecords - 1
                            _DedSchedule(i) = _DedSchedule(i).FromString(GlobalServerCalls._LastMFRecord.Substring((i * intSizeOf), intSizeOf), EntryPoint._MySocketProxy.ServerDataType)
                        Next
                    Catch
                    End Try
                ' '04' and any other reply show the same message.
                Case "04"
                    DisplayMessage("Server did not respond")
                Case Else
                    DisplayMessage("Server did not respond")
            End Select

            If Not IsNothing(_DedSchedule(0).MdsDiNo) Then
                Setdata(Nothing)
            End If
        Catch ex As Exception
        End Try
        Call EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Returns True when a get for key replies '03' and the first record in the reply parses with a
    ''' non-Nothing MdsDiNo. Any other reply, a parse error or an exception gives False. SaveData
    ''' uses it in add mode to refuse a duplicate key.
    ''' </summary>
    Public Function DoesRecordExist(ByVal key As String) As Boolean
        Try
            Dim MinfoRecord As New GlobalServerCalls.RecordCall
            Dim DedScheduleRec As New M_DED_SCHEDULE
            With MinfoRecord
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                .MFKey = key
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            Dim s As String = GlobalServerCalls.CallForMasterfileRecord(MinfoRecord, GlobalServerCalls.MFOption.MF_OPTION_GET, True, 0, 0)

            If s = "03" Then
                Try
                    DedScheduleRec = New M_DED_SCHEDULE()
                    DedScheduleRec = DedScheduleRec.FromString(GlobalServerCalls._LastMFRecord.Substring(0, M_DED_SCHEDULE.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                Catch
                End Try
            End If

            If Not IsNothing(DedScheduleRec.MdsDiNo) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Rebuilds the sibling combo from fixed-width strings: characters 1 to 30 are the key and 31
    ''' to 60 the description, both right-trimmed and displayed as 'key - description'. 'AB' padded
    ''' to 30 and followed by 'Annual' gives key 'AB' and text 'AB - Annual'. _FormLoading is held
    ''' during binding so the combo's change handler does not load records.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Try
            _FormLoading = True
            _Siblings = New DataTable

            With _Siblings
                .Clear()
                .Columns.Add("Key", System.Type.GetType("System.String"))
                .Columns.Add("Description", System.Type.GetType("System.String"))
                Dim rsRow As DataRow
                Dim iRow As Integer
                Dim iCodeToFind As String
                For iRow = 0 To UBound(pstrSibs)
                    iCodeToFind = pstrSibs(iRow)

                    rsRow = .NewRow
                    rsRow.Item(("Key")) = RTrim(Mid$(iCodeToFind, 1, 30))
                    rsRow.Item("Description") = RTrim(Mid$(iCodeToFind, 1, 30)) & " - " & RTrim(Mid$(iCodeToFind, 31, 30))
                    .Rows.Add(rsRow)
                Next iRow
            End With

            With Me.cboSiblings
                .Clear()

                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    ' Selecting the main grid's current code keeps the combo in step with the
                    ' record shown; a failure here is ignored.
                    .SelectedValue = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString().Trim()
                Catch ex As Exception
                End Try
            End With

        Catch Ex As Exception
        Finally
            _FormLoading = False
        End Try
    End Sub

    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord
    End Sub

    ''' <summary>
    ''' Shows _DedSchedule on the form. The header comes from record 0. Grid rows are appended for
    ''' each non-blank payroll slot of records 0 to 4, stopping at the first record whose sequence
    ''' number is missing or zero. A blank row is always added last, the payroll count is refreshed,
    ''' and Finally clears Dirty because filling the text boxes fires their TextChanged handlers.
    ''' </summary>
    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Dim rsRow As DataRow

        Try
            _FormLoading = True
            _DDLoading = True

            Dim myDedRec As M_DED_SCHEDULE = _DedSchedule(0)

            tslAudit.Text = CreateAuditInfo(myDedRec.MdsAuditId, myDedRec.MdsAuditDate, myDedRec.MdsAuditTime)

            Me.txtFiscalYear.Text = myDedRec.MdsYrNo
            Me.txtDeductionSchedule.Text = myDedRec.MdsDedSched
            Me.txtName.Text = myDedRec.MdsDedSchedDesc
            ' An unrecognised class leaves the radio buttons as they were.
            Select Case myDedRec.MdsClass
                Case "R"
                    Me.rbRegular.Checked = True
                    Me.rbSupplemental.Checked = False
                    Me.rbBoth.Checked = False

                Case "S"
                    Me.rbRegular.Checked = False
                    Me.rbSupplemental.Checked = True
                    Me.rbBoth.Checked = False

                Case "B"
                    Me.rbRegular.Checked = False
                    Me.rbSupplemental.Checked = False
                    Me.rbBoth.Checked = True

            End Select

            Dim iGroupIndex As Integer = 0
            Dim j As Integer
            For iGroupIndex = 0 To 4

                With _DedSchedule(iGroupIndex)
                    ' A sequence number that is missing or '00' marks an unused slot, ending the
                    ' read.
                    If .MdsSeqNo Is Nothing OrElse CInt(.MdsSeqNo) = 0 Then Exit For

                    For j = 0 To 12 'change to 12 since there's 68 grid lines only instead of 78
                        If .MdsPayroll(j) <> "" Then
                            rsRow = _DedScheduleData.NewRow

                            rsRow.Item(_GRD_PAYROLL_NAME) = .MdsPayroll(j)
                            rsRow.Item(_GRD_PAYROLL_FLAG_NAME) = CBool(IIf(.MdsPayrollFlag(j) = "I", True, False))
                            ' Zero factors are left unset, so the cell shows blank, in line with
                            ' the cell validation that blanks zeros. Non-zero values are written
                            ' with two decimals, so 1.5 becomes '1.50'.
                            If .MdsEmprFactor(j) <> 0 Then rsRow.Item(_GRD_EMPR_FACTOR_NAME) = .MdsEmprFactor(j).ToString("N2") '00Feb09,2000
                            If .MdsEmpeFactor(j) <> 0 Then rsRow.Item(_GRD_EMPE_FACTOR_NAME) = .MdsEmpeFactor(j).ToString("N2") '00Feb09,2000
                            rsRow.Item(_GRD_LOCAL_USE_NAME) = .MdsUserField(j)
                            ' Flag fields are numbered from 1, so slot j reads flag j + 1.
                            Select Case j
                                Case 0
                                    rsRow.Item(_GRD_EMPR_FLAG_NAME) = CBool(IIf(.MdsEmprFlag1 = "I", True, False))
                                    rsRow.Item(_GRD_EMPE_FLAG_NAME) = CBool(IIf(.MdsEmpeFlag1 = "I", True, False))

                                Case 1
                                    rsRow.Item(_GRD_EMPR_FLAG_NAME) = CBool(IIf(.MdsEmprFlag2 = "I", True, False))
                                    rsRow.Item(_GRD_EMPE_FLAG_NAME) = CBool(IIf(.MdsEmpeFlag2 = "I", True, False))

                                Case 2
                                    rsRow.Item(_GRD_EMPR_FLAG_NAME) = CBool(IIf(.MdsEmprFlag3 = "I", True, False))
                                    rsRow.Item(_GRD_EMPE_FLAG_NAME) = CBool(IIf(.MdsEmpeFlag3 = "I", True, False))

                                Case 3
                                    rsRow.Item(_GRD_EMPR_FLAG_NAME) = CBool(IIf(.MdsEmprFlag4 = "I", True, False))
                                    rsRow.Item(_GRD_EMPE_FLAG_NAME) = CBool(IIf(.MdsEmpeFlag4 = "I", True, False))

                                Case 4
                                    rsRow.Item(_GRD_EMPR_FLAG_NAME) = CBool(IIf(.MdsEmprFlag5 = "I", True, False))
                                    rsRow.Item(_GRD_EMPE_FLAG_NAME) = CBool(IIf(.MdsEmpeFlag5 = "I", True, False))

                                Case 5
                                    rsRow.Item(_GRD_EMPR_FLAG_NAME) = CBool(IIf(.MdsEmprFlag6 = "I", True, False))
                                    rsRow.Item(_GRD_EMPE_FLAG_NAME) = CBool(IIf(.MdsEmpeFlag6 = "I", True, False))

                                Case 6
                                    rsRow.Item(_GRD_EMPR_FLAG_NAME) = CBool(IIf(.MdsEmprFlag7 = "I", True, False))
                                    rsRow.Item(_GRD_EMPE_FLAG_NAME) = CBool(IIf(.MdsEmpeFlag7 = "I", True, False))

                                Case 7
                                    rsRow.Item(_GRD_EMPR_FLAG_NAME) = CBool(IIf(.MdsEmprFlag8 = "I", True, False))
                                    rsRow.Item(_GRD_EMPE_FLAG_NAME) = CBool(IIf(.MdsEmpeFlag8 = "I", True, False))

                                Case 8
                                    rsRow.Item(_GRD_EMPR_FLAG_NAME) = CBool(IIf(.MdsEmprFlag9 = "I", True, False))
                                    rsRow.Item(_GRD_EMPE_FLAG_NAME) = CBool(IIf(.MdsEmpeFlag9 = "I", True, False))

                                Case 9
                                    rsRow.Item(_GRD_EMPR_FLAG_NAME) = CBool(IIf(.MdsEmprFlag10 = "I", True, False))
                                    rsRow.Item(_GRD_EMPE_FLAG_NAME) = CBool(IIf(.MdsEmpeFlag10 = "I", True, False))

                                Case 10
                                    rsRow.Item(_GRD_EMPR_FLAG_NAME) = CBool(IIf(.MdsEmprFlag11 = "I", True, False))
                                    rsRow.Item(_GRD_EMPE_FLAG_NAME) = CBool(IIf(.MdsEmpeFlag11 = "I", True, False))

                                Case 11
                                    rsRow.Item(_GRD_EMPR_FLAG_NAME) = CBool(IIf(.MdsEmprFlag12 = "I", True, False))
                                    rsRow.Item(_GRD_EMPE_FLAG_NAME) = CBool(IIf(.MdsEmpeFlag12 = "I", True, False))

                                Case 12
                                    rsRow.Item(_GRD_EMPR_FLAG_NAME) = CBool(IIf(.MdsEmprFlag13 = "I", True, False))
                                    rsRow.Item(_GRD_EMPE_FLAG_NAME) = CBool(IIf(.MdsEmpeFlag13 = "I", True, False))
                            End Select
                            _DedScheduleData.Rows.Add(rsRow)
                        End If
                    Next
                End With
            Next

            ' The trailing blank row gives the user a place to type a new line. SaveData skips it
            ' because its payroll cell is empty.
            rsRow = _DedScheduleData.NewRow

            'set the second datasource's empty row for inserting/appending
            rsRow.Item(_GRD_PAYROLL_NAME) = ""
            rsRow.Item(_GRD_PAYROLL_FLAG_NAME) = False
            rsRow.Item(_GRD_EMPR_FACTOR_NAME) = ""
            rsRow.Item(_GRD_EMPR_FLAG_NAME) = False
            rsRow.Item(_GRD_EMPE_FACTOR_NAME) = ""
            rsRow.Item(_GRD_EMPE_FLAG_NAME) = False
            rsRow.Item(_GRD_LOCAL_USE_NAME) = ""

            _DedScheduleData.Rows.Add(rsRow)
            SetNumberofPayrolls()
        Catch Ex As Exception
        Finally
            Dirty = False
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Timeout callback: detaches itself from the server timeout notification and clears the shared
    ''' _IsProcessing flag. Errors while detaching are ignored.
    ''' </summary>
    Friend Shared Sub HandleTimeout(ByVal sender As System.Object)
        Try
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch
        End Try
        _IsProcessing = False
    End Sub

    ''' <summary>
    ''' Concatenates the text of whichever controls named txtCode1 to txtCode5 exist, each
    ''' right-padded to four characters, skipping absent names. txtCode1 'A' and txtCode2 'BC' alone
    ''' give 'A   BC  '.
    ''' </summary>
    Private Function GetCurrentCode() As String
        Dim ctlCode As Control
        Dim sCurrentCode As String = ""
        Dim stxt As TELTANORTextBox
        Dim iCode As Integer
        For iCode = 1 To 5
            Dim sCode As String = "txtCode" & iCode.ToString
            If Me.Controls.ContainsKey(sCode) Then
                ctlCode = Me.Controls(sCode)
                stxt = CType(ctlCode, TELTANORTextBox)
                sCurrentCode &= stxt.Text.PadRight(4, " ")
            End If
        Next iCode
        Return sCurrentCode
    End Function

#Region "Grid Events"

    ''' <summary>
    ''' Normalises cells as they are left, after EndEdit has run. Payroll codes are left-padded to
    ''' two digits ('7' becomes '07') and the payroll count is refreshed. Factor cells of zero are
    ''' set to empty so they display blank and are saved as 0. Errors are ignored, including a cell
    ''' without the expected editing control.
    ''' </summary>
    Private Sub qgrdDedSchedule_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles qgrdDedSchedule.CellValidating
        Try
            qgrdDedSchedule.EndEdit() 'nov24,2008=added
            Select Case e.ColumnIndex
                Case _GRD_PAYROLL

                    Dim txtTest As TELTANORTextBoxEditingControl = DirectCast(DirectCast(sender, TELTANORGridNET).EditingControl, TELTANORTextBoxEditingControl)
                    If Not txtTest Is Nothing Then
                        If txtTest.Text <> "" Then
                            qgrdDedSchedule.SetCellValue(e.ColumnIndex, e.RowIndex, txtTest.Text.PadLeft(2, "0"))
                        End If
                    End If

                    SetNumberofPayrolls()

                ' Toggling the flag changes which rows count as payrolls.
                Case _GRD_PAYROLL_FLAG

                    SetNumberofPayrolls()

                Case _GRD_EMPR_FACTOR, _GRD_EMPE_FACTOR 'if value is 0, leave it as null


                    Dim txtTest As TELTANORMoneyTextBoxEditingControl = DirectCast(DirectCast(sender, TELTANORGridNET).EditingControl, TELTANORMoneyTextBoxEditingControl)
                    If CDbl(txtTest.FormattedValue) = 0 Then
                        qgrdDedSchedule.SetCellValue(e.ColumnIndex, e.RowIndex, "")
                    Else
                        qgrdDedSchedule.SetCellValue(e.ColumnIndex, e.RowIndex, txtTest.FormattedValue)
                    End If

            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets the field directly, so the status strip marker is not refreshed, but the
    ''' abandon-changes prompts still see the change.
    ''' </summary>
    Private Sub qgrdDedSchedule_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles qgrdDedSchedule.CellValueChanged
        _Dirty = True
    End Sub

    ''' <summary>
    ''' Configures the editor each time one opens. Payroll cells accept at most two numeric
    ''' characters. Factor cells take two decimals up to 99.99, five characters long (the length of
    ''' '99.99'), with no negatives and no dollar sign or commas.
    ''' </summary>
    Private Sub qgrdDedSchedule_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles qgrdDedSchedule.EditingControlShowing

        Select Case qgrdDedSchedule.CurrentCell.ColumnIndex
            Case _GRD_PAYROLL
                'restrict to 2 alphanumeric
                Dim txt As TELTANORTextBoxEditingControl = TryCast(e.Control, TELTANORTextBoxEditingControl)
                txt.MaxLength = 2
                txt.ContentSpec = TELTANOREnumerations.TELTANORTextSpec.NUMERIC_CHARACTERS
                txt.AllowNegativeNumbers = False

            Case _GRD_EMPR_FACTOR, _GRD_EMPE_FACTOR
                Dim txt As TELTANORMoneyTextBoxEditingControl = TryCast(e.Control, TELTANORMoneyTextBoxEditingControl)
                txt.DisplayZeroWhenEmpty = True
                txt.DisplayDollarSign = False
                txt.DisplayCommas = False
                txt.MoneyPrecision = 2
                txt.MaxAmount = 99.99 '00Feb09,2000
                txt.AllowNegativeNumbers = False
                txt.MaxLength = 5 '00Feb09,2000
        End Select
    End Sub

    ''' <summary>
    ''' Appends a blank line bound to the table. The cap of 65 rows equals five records of 13 lines,
    ''' the most that Setdata reads back. Flags start as False and text cells as empty strings.
    ''' </summary>
    Private Sub qcmdAddLine_Click(sender As Object, e As EventArgs) Handles qcmdAddLine.Click
        If qgrdDedSchedule.RowCount >= 65 Then Exit Sub
        Dim rsRow As DataRow
        rsRow = _DedScheduleData.NewRow

        'set the second datasource's empty row for inserting/appending
        rsRow.Item(_GRD_PAYROLL_NAME) = ""
        rsRow.Item(_GRD_PAYROLL_FLAG_NAME) = False
        rsRow.Item(_GRD_EMPR_FACTOR_NAME) = ""
        rsRow.Item(_GRD_EMPR_FLAG_NAME) = False
        rsRow.Item(_GRD_EMPE_FACTOR_NAME) = ""
        rsRow.Item(_GRD_EMPE_FLAG_NAME) = False
        rsRow.Item(_GRD_LOCAL_USE_NAME) = ""

        _DedScheduleData.Rows.Add(rsRow)
        _Dirty = True
    End Sub

    ''' <summary>
    ''' Removes the grid's current row. With no current row the exception is swallowed, and the form
    ''' is still marked dirty.
    ''' </summary>
    Private Sub qcmdRemoveLine_Click(sender As Object, e As EventArgs) Handles qcmdRemoveLine.Click
        Try
            qgrdDedSchedule.RemoveRow(qgrdDedSchedule.CurrentRow.Index)
        Catch ex As Exception
        End Try
        _Dirty = True
    End Sub
#End Region

#Region "Control-Related Events"

    ''' <summary>
    ''' Any edit to year, name or schedule code marks the form changed; Setdata's Finally clears
    ''' this again after a load fills these boxes.
    ''' </summary>
    Private Sub txtFiscalYear_TextChanged(sender As Object, e As EventArgs) Handles txtFiscalYear.TextChanged, txtName.TextChanged, txtDeductionSchedule.TextChanged
        _Dirty = True
    End Sub

#End Region

    ''' <summary>
    ''' Counts payroll lines as all table rows minus those with an empty payroll or a set flag.
    ''' AcceptChanges runs first so rows marked deleted are gone before Rows.Count is read. The
    ''' filter compares Payroll_Flag with the text 'True' because the table stores strings. Five
    ''' rows, one a blank trailing row and one flagged, give 5 - 2 = 3. Returns an empty string.
    ''' </summary>
    Private Function SetNumberofPayrolls() As String
        _DedScheduleData.AcceptChanges()

        Dim strFilter As String = "Payroll = '' OR Payroll_Flag = 'True'"
        Dim dvView As New DataView(_DedScheduleData, strFilter, Nothing, DataViewRowState.CurrentRows)

        qlblNumPayrolls.Text = "Number of Payrolls: " & (_DedScheduleData.Rows.Count - dvView.Count)

        Return ""
    End Function

End Class
