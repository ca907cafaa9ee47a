' Edits one retirement rate table record, keyed by effective date, inside a master-file window
' that EntryPoint._mainForm drives through the _IComplicatedMasterFile interface. The record is
' fetched with GlobalServerCalls as a TXUTRET. Assigning it to the TXUTRET property either clears
' the form or copies its eight rate slots into the _UtahRates DataTable, which the qgFTE grid is
' bound to. Saving runs the other way: FillUtahStateTaxTable rebuilds a TXUTRET from the grid,
' UpdateUtahStateTaxTable sends it, and Save tells the main form what changed. Mode decides which
' fields and toolbar buttons work, while _FormLoading and _GettingTT16Tables mute the change
' handlers whenever code, not the user, fills the controls.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GUI.Controls.SharedClasses
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls

Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY

Partial Public Class frmTT16MF : Implements _IComplicatedMasterFile

#Region "Form Level Variables"
    ''' <summary>
    ''' Master-file descriptor handed in through the MasterFile property. Save reports its Key back
    ''' to the main form through MFAdded, MFChanged and MFDeleted, and its SecurityID feeds both the
    ''' title and DoesRecordExist.
    ''' </summary>
    Dim _MasterFile As CMasterfile
    ''' <summary>
    ''' Created in SetUpStatusStrips during Load. Until then the Dirty setter can only store the
    ''' flag and cannot mark the status strip.
    ''' </summary>
    Dim _SSManager As TELTANORStatusStripManager
    ''' <summary>
    ''' Backing field for Mode. The save, delete, navigation, close and combo handlers all read it
    ''' to decide whether the action is allowed and whether to ask about unsaved changes.
    ''' </summary>
    Dim _Mode As DATA_FORM_MODE
    Dim _Dirty As Boolean
    Dim _MyTitle As String
    ''' <summary>
    ''' Shared by every open instance of this form. Among the shown members, only HandleTimeout
    ''' touches it, clearing it when the server reports a timeout.
    ''' </summary>
    Shared _IsProcessing As Boolean
    Shared _SearchSocket As TELTANORSocketProxy
    ''' <summary>
    ''' True while code, rather than the user, is moving the sibling combo or filling fields.
    ''' cboSiblings_SelectedIndexChanged and txtDescription_TextChanged both return early while it
    ''' is set. Each method that raises it clears it again in a Finally block, so an exception
    ''' cannot leave the form muted.
    ''' </summary>
    Dim _FormLoading As Boolean = False
    Dim msmfMasterFile As SimpleMasterFileData
    Dim _LastVerifyError As String = ""
    ''' <summary>
    ''' Built by LoadSiblings with one row per sibling record: Key (the formatted effective date),
    ''' Description (a list item reading "date : description") and DisplayDesc. It is bound to
    ''' cboSiblings and filtered by Key in GetComplicatedMasterFileRecord.
    ''' </summary>
    Dim _Siblings As DataTable
#End Region
    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal value As Boolean)
            Try
                ' Lookup mode never counts as dirty, so the close prompt and the navigation
                ' prompts can never fire while looking up.
                If Mode = DATA_FORM_MODE.DATA_LOOKUP_MODE Then value = False

                _Dirty = value
                ' Before SetUpStatusStrips has run, or when the strip has no DirtyPanel item, only
                ' the field changes. Failures while writing the marker are swallowed, but by then
                ' the field already holds the new value.
                If _SSManager Is Nothing Then Exit Property
                If _SSManager.UpperStatusStrip.Items("DirtyPanel") Is Nothing Then Exit Property
                If _Dirty = True Then
                    _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                Else
                    _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                End If
            Catch ex As Exception
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Filled from the MasterFile setter. It is used as the caption of every abandon-changes prompt
    ''' and passed to SetupFormCaption.
    ''' </summary>
    Public Property Title() As String
        Get
            Return _MyTitle
        End Get
        Set(ByVal value As String)
            _MyTitle = value
        End Set
    End Property


    Private _ModeAddNoPreload As Boolean = False
    ''' <summary>
    ''' When true in add mode, GetComplicatedMasterFileRecord stops before copying the main grid's
    ''' current row into the form. The new record therefore starts empty.
    ''' </summary>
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

    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal value As CMasterfile)
            _MasterFile = value
            ' The title is built from the trimmed Description and SecurityID, so " Rates " with "
            ' T16 " gives "Rates (T16)". A descriptor whose SecurityID is Nothing leaves the
            ' previous title in place.
            If value.SecurityID IsNot Nothing Then _
                       Title = Trim(value.Description) & " (" & Trim(value.SecurityID) & ")"
        End Set
    End Property

    ''' <summary>
    ''' The setter touches txtDescription and dtpEffDate, so Mode can only be set once the
    ''' constructor has created the controls. Only the lookup case enables dtpEffDate here; the
    ''' other cases leave it as the designer or an earlier mode set it. Toolbar state is handled
    ''' separately by EnableDisableFields.
    ''' </summary>
    Friend Property Mode() As DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal value As DATA_FORM_MODE)
            _Mode = value
            Select Case _Mode
                Case DATA_FORM_MODE.DATA_ADD_MODE
                    txtDescription.Enabled = True
                    txtDescription.Editable = True
                Case DATA_FORM_MODE.DATA_UPDATE_MODE
                    txtDescription.Enabled = True
                    txtDescription.Editable = True
                Case DATA_FORM_MODE.DATA_LOOKUP_MODE
                    dtpEffDate.Enabled = True
                    dtpEffDate.Editable = True
                    txtDescription.Enabled = True
                    txtDescription.Editable = True
                Case Else
            End Select
        End Set
    End Property

    Private _TXUTRET As TXUTRET

    ''' <summary>
    ''' Assigning a record is what refreshes the screen. A record whose TxutretComment is Nothing is
    ''' treated as not found and ClearForm empties the grid; any other record is copied in by
    ''' LoadUtahTables. GetUtahTaxTables relies on this side effect instead of calling either method
    ''' itself.
    ''' </summary>
    Private Property TXUTRET() As TXUTRET
        Get
            Return _TXUTRET
        End Get

        Set(ByVal value As TXUTRET)
            _TXUTRET = value
            If _TXUTRET.TxutretComment Is Nothing Then ClearForm() Else LoadUtahTables()
        End Set
    End Property

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Prompts only in add or update mode, and only when Dirty; answering No cancels the close. The
    ''' Finally saves the window settings on every close attempt, including one that was just
    ''' cancelled.
    ''' </summary>
    Private Sub frmTT16MF_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try

            If Dirty Then
                If Mode = DATA_FORM_MODE.DATA_ADD_MODE OrElse Mode = DATA_FORM_MODE.DATA_UPDATE_MODE Then
                    If Dirty AndAlso MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        e.Cancel = True
                    End If
                End If
            End If
        Catch ex As Exception
        Finally
            SaveSettings()
        End Try
    End Sub

    ''' <summary>
    ''' Order matters here. BuildDT must run before BuildGrid, because the grid's combo column takes
    ''' _SColDatatable as its list and every grid column binds by name to a column that BuildDT
    ''' created in _UtahRates. No data is fetched at this point; that happens in the Shown handler.
    ''' </summary>
    Private Sub frmTT16MF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        BuildDT()
        BuildGrid()
        LoadSettings()
        SetUpStatusStrips()
        SetupIcons()

    End Sub

    ''' <summary>
    ''' Loads the table for whatever date dtpEffDate holds when the form first appears, then sets
    ''' the toolbar for the current mode. GetUtahTaxTables does nothing if that date is empty or
    ''' zero.
    ''' </summary>
    Private Sub frmTT16MF_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        GetUtahTaxTables()
        EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Rebuilds all eleven columns from scratch, so ClearForm can call it again without duplicating
    ''' them. Columns are added in the order of the _GRD_ index constants, and every later access by
    ''' index depends on that order staying in step. Always returns an empty string.
    ''' </summary>
    Private Function BuildGrid() As String
        With qgFTE
            ' A cell being edited is left first: Mono cannot leave it once its columns are gone.
            .CurrentCell = Nothing
            .Columns.Clear()
            .AutoGenerateColumns = False

            ' These settings apply to the grid-wide money editor. The editor of each rate cell is
            ' reconfigured in qgFTE_EditingControlShowing with no dollar sign, no commas and a cap
            ' of 99.9999.
            .GlobalMoneyTextBox.DisplayZeroWhenEmpty = False
            .GlobalMoneyTextBox.DisplayDollarSign = True
            .GlobalMoneyTextBox.DisplayCommas = True
            .GlobalMoneyTextBox.MoneyPrecision = 4
            .GlobalMoneyTextBox.GridReturnUnformatted = False
            .GlobalMoneyTextBox.UnformattedLength = 15
            .GlobalMoneyTextBox.AllowNegativeNumbers = False

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_RS).Name = _GRD_NAME_RS
            .Columns(_GRD_RS).HeaderText = "RS"
            .Columns(_GRD_RS).Visible = True
            .Columns(_GRD_RS).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(_GRD_RS).Width = 30

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_SDED).Name = _GRD_NAME_SDED
            .Columns(_GRD_SDED).HeaderText = "SDed"
            .Columns(_GRD_SDED).Visible = True
            .Columns(_GRD_SDED).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(_GRD_SDED).Width = 50

            .Columns.Add(New TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_EE_RATE).Name = _GRD_NAME_EE_RATE
            .Columns(_GRD_EE_RATE).HeaderText = "EE Rate"
            .Columns(_GRD_EE_RATE).Visible = True
            .Columns(_GRD_EE_RATE).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(_GRD_EE_RATE).Width = 75

            ' The S column is a plain combo whose only choices are the two rows BuildDT put in
            ' _SColDatatable: a blank and "Y". Value and display member are both "Value", so the
            ' cell stores the chosen text itself.
            Dim cbc As New DataGridViewComboBoxColumn
            cbc.DataSource = _SColDatatable
            cbc.ValueMember = "Value"
            cbc.DisplayMember = "Value"
            .Columns.Add(cbc)

            .Columns(_GRD_EE_RATE_S).Name = _GRD_NAME_EE_RATE_S
            .Columns(_GRD_EE_RATE_S).HeaderText = "S"
            .Columns(_GRD_EE_RATE_S).Visible = True
            .Columns(_GRD_EE_RATE_S).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_EE_RATE_S).Width = 45

            .Columns.Add(New TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_BO_RATE).Name = _GRD_NAME_BO_RATE
            .Columns(_GRD_BO_RATE).HeaderText = "BO Rate"
            .Columns(_GRD_BO_RATE).Visible = True
            .Columns(_GRD_BO_RATE).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(_GRD_BO_RATE).Width = 75

            .Columns.Add(New TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_ER_RATE).Name = _GRD_NAME_ER_RATE
            .Columns(_GRD_ER_RATE).HeaderText = "ER Rate"
            .Columns(_GRD_ER_RATE).Visible = True
            .Columns(_GRD_ER_RATE).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(_GRD_ER_RATE).Width = 75

            .Columns.Add(New TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_401K_RT).Name = _GRD_NAME_401K_RT
            .Columns(_GRD_401K_RT).HeaderText = "401k Rate"
            .Columns(_GRD_401K_RT).Visible = True
            .Columns(_GRD_401K_RT).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(_GRD_401K_RT).Width = 75

            .Columns.Add(New TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_457_RT).Name = _GRD_NAME_457_RT
            .Columns(_GRD_457_RT).HeaderText = "457 Rate"
            .Columns(_GRD_457_RT).Visible = True
            .Columns(_GRD_457_RT).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(_GRD_457_RT).Width = 75

            .Columns.Add(New TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_OTHER).Name = _GRD_NAME_OTHER
            .Columns(_GRD_OTHER).HeaderText = "Other"
            .Columns(_GRD_OTHER).Visible = True
            .Columns(_GRD_OTHER).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(_GRD_OTHER).Width = 75

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_FUND).Name = _GRD_NAME_FUND
            .Columns(_GRD_FUND).HeaderText = "Fund"
            .Columns(_GRD_FUND).Visible = True
            .Columns(_GRD_FUND).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(_GRD_FUND).Width = 50

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_T).Name = _GRD_NAME_T
            .Columns(_GRD_T).HeaderText = "T"
            .Columns(_GRD_T).Visible = True
            .Columns(_GRD_T).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(_GRD_T).Width = 30

            ' Binding is set only after the columns exist. Each column's DataPropertyName equals
            ' its Name, which equals a _UtahRates column name, so every cell reads and writes the
            ' matching DataRow field directly.
            .DataSource = _UtahRates
            .Columns(_GRD_NAME_RS).DataPropertyName = _GRD_NAME_RS
            .Columns(_GRD_NAME_SDED).DataPropertyName = _GRD_NAME_SDED
            .Columns(_GRD_NAME_EE_RATE).DataPropertyName = _GRD_NAME_EE_RATE
            .Columns(_GRD_NAME_EE_RATE_S).DataPropertyName = _GRD_NAME_EE_RATE_S
            .Columns(_GRD_NAME_BO_RATE).DataPropertyName = _GRD_NAME_BO_RATE
            .Columns(_GRD_NAME_ER_RATE).DataPropertyName = _GRD_NAME_ER_RATE
            .Columns(_GRD_NAME_401K_RT).DataPropertyName = _GRD_NAME_401K_RT
            .Columns(_GRD_NAME_457_RT).DataPropertyName = _GRD_NAME_457_RT
            .Columns(_GRD_NAME_OTHER).DataPropertyName = _GRD_NAME_OTHER
            .Columns(_GRD_NAME_FUND).DataPropertyName = _GRD_NAME_FUND
            .Columns(_GRD_NAME_T).DataPropertyName = _GRD_NAME_T
            Return ""
        End With
    End Function

    ''' <summary>
    ''' Backing table for the grid, holding eight rate slots. Its columns are added by name only and
    ''' so default to String, which means rates live in the grid as formatted text such as "6.7500".
    ''' </summary>
    Private _UtahRates As New DataTable("_UtahRates")
    ''' <summary>
    ''' List behind the S combo column: one blank row and one "Y" row.
    ''' </summary>
    Private _SColDatatable As New DataTable("_SColDatatable")
    Private _CurrentFormat As String = ""
    ''' <summary>
    ''' Grid column positions; they must match the order in which BuildGrid adds columns.
    ''' FillUtahStateTaxTable also uses _GRD_T (10) as the upper bound when it clears its arrays.
    ''' </summary>
    Private Const _GRD_RS As Integer = 0
    Private Const _GRD_SDED As Integer = 1
    Private Const _GRD_EE_RATE As Integer = 2
    Private Const _GRD_EE_RATE_S As Integer = 3
    Private Const _GRD_BO_RATE As Integer = 4
    Private Const _GRD_ER_RATE As Integer = 5
    Private Const _GRD_401K_RT As Integer = 6
    Private Const _GRD_457_RT As Integer = 7
    Private Const _GRD_OTHER As Integer = 8
    Private Const _GRD_FUND As Integer = 9
    Private Const _GRD_T As Integer = 10
    ''' <summary>
    ''' These names serve as both grid column names and binding keys, but they do not fix which
    ''' record field a column carries. LoadUtahTables and FillUtahStateTaxTable decide that by
    ''' position. For example, the S column (named TxutretXUsrsType) is loaded from and saved to
    ''' TxutretXEeTs, while the T column carries TxutretXUsrsType.
    ''' </summary>
    Private Const _GRD_NAME_RS As String = "TxutretXRs"
    Private Const _GRD_NAME_SDED As String = "TxutretXSded"
    Private Const _GRD_NAME_EE_RATE As String = "TxutretXEeRate"
    Private Const _GRD_NAME_EE_RATE_S As String = "TxutretXUsrsType"
    Private Const _GRD_NAME_BO_RATE As String = "TxutretXBoRate"
    Private Const _GRD_NAME_ER_RATE As String = "TxutretXErRate"
    Private Const _GRD_NAME_401K_RT As String = "TxutretX401kRate"
    Private Const _GRD_NAME_457_RT As String = "TxutretX457Rate"
    Private Const _GRD_NAME_OTHER As String = "TxutretXOthRate"
    Private Const _GRD_NAME_FUND As String = "TxutretXFund"
    Private Const _GRD_NAME_T As String = "TxutretXEeTs"

    ''' <summary>
    ''' Adds the columns and the two combo rows. It must run only once per form, because DataTable
    ''' rejects a second column with the same name.
    ''' </summary>
    Private Function BuildDT() As String

        With _UtahRates
            .Columns.Add(_GRD_NAME_RS)
            .Columns.Add(_GRD_NAME_SDED)
            .Columns.Add(_GRD_NAME_EE_RATE)
            .Columns.Add(_GRD_NAME_EE_RATE_S)
            .Columns.Add(_GRD_NAME_BO_RATE)
            .Columns.Add(_GRD_NAME_ER_RATE)
            .Columns.Add(_GRD_NAME_401K_RT)
            .Columns.Add(_GRD_NAME_457_RT)
            .Columns.Add(_GRD_NAME_OTHER)
            .Columns.Add(_GRD_NAME_FUND)
            .Columns.Add(_GRD_NAME_T)
        End With
        With _SColDatatable
            .Columns.Add("Value")

            Dim drTavalue As DataRow = .NewRow()
            drTavalue("Value") = " "
            .Rows.Add(drTavalue)
            drTavalue = .NewRow()
            drTavalue("Value") = "Y"
            .Rows.Add(drTavalue)
        End With

        Return ""
    End Function

    ''' <summary>
    ''' The wait cursor doubles as a re-entrancy guard: a second click while a save is running finds
    ''' it and returns at once. Lookup mode never saves. The status line is cleared before Save so
    ''' that only this save's outcome is shown.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click, tsbSave.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.DATA_LOOKUP_MODE Then Exit Try
            DisplayMessage("")
            Save()
        Catch ex As Exception
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Closing goes through frmTT16MF_FormClosing, which may still cancel it if there are unsaved
    ''' changes.
    ''' </summary>
    Private Sub tsbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click, tsbExit.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.Close()
        Catch ex As Exception
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Clears the visible fields only. No server call is made and Dirty is left as it was.
    ''' </summary>
    Private Sub tsbClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClear.Click, tsbClear.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ClearScreen()
        Catch ex As Exception
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Makes Save take its delete branch instead of add or update. Save catches all of its own
    ''' exceptions, so tsbDelete_Click always gets to clear the flag again.
    ''' </summary>
    Private _boofromDelete As Boolean = False
    ''' <summary>
    ''' Deletion reuses Save with _boofromDelete raised. The record to delete is identified only by
    ''' the date currently in dtpEffDate.
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDelete.Click, tsbDelete.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            _boofromDelete = True
            Save()
            _boofromDelete = False

        Catch ex As Exception
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The four navigation handlers share one pattern. In add or update mode they first confirm
    ''' abandoning unsaved changes. They raise _FormLoading so that setting cboSiblings does not
    ''' re-enter its own change handler, then ask the main form to move its grid. If the main form
    ''' returns a non-blank key, the handler shows that date and reloads the table; a blank key
    ''' leaves the form untouched.
    ''' </summary>
    Private Sub tsbFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFirst.Click, tsbFirst.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.DATA_ADD_MODE OrElse Mode = DATA_FORM_MODE.DATA_UPDATE_MODE Then
                If Dirty AndAlso MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Try
            End If
            _FormLoading = True
            ' The returned string is the sibling key, a formatted date, so the same value serves
            ' as both the combo selection and the date picker's value.
            Dim strNewCode As String = EntryPoint._mainForm.GoToFirstRow(0)
            If strNewCode.Trim <> "" Then
                cboSiblings.SelectedValue = strNewCode
                dtpEffDate.Value = strNewCode
                GetUtahTaxTables()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as tsbFirst_Click, but asks the main form to move one row back.
    ''' </summary>
    Private Sub tsbPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrevious.Click, tsbPrevious.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.DATA_ADD_MODE OrElse Mode = DATA_FORM_MODE.DATA_UPDATE_MODE Then
                If Dirty AndAlso MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Try
            End If
            _FormLoading = True
            Dim strNewCode As String = EntryPoint._mainForm.GoToPreviousRow(0)
            If strNewCode.Trim <> "" Then
                cboSiblings.SelectedValue = strNewCode
                dtpEffDate.Value = strNewCode
                GetUtahTaxTables()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as tsbFirst_Click, but asks the main form to move one row forward.
    ''' </summary>
    Private Sub tsbNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNext.Click, tsbNext.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.DATA_ADD_MODE OrElse Mode = DATA_FORM_MODE.DATA_UPDATE_MODE Then
                If Dirty AndAlso MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Try
            End If
            _FormLoading = True

            Dim strNewCode As String = EntryPoint._mainForm.GoToNextRow(0)
            If strNewCode.Trim <> "" Then
                cboSiblings.SelectedValue = strNewCode
                dtpEffDate.Value = strNewCode
                GetUtahTaxTables()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as tsbFirst_Click, but asks the main form to move to its last row.
    ''' </summary>
    Private Sub tsbLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLast.Click, tsbLast.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.DATA_ADD_MODE OrElse Mode = DATA_FORM_MODE.DATA_UPDATE_MODE Then
                If Dirty AndAlso MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Try
            End If
            _FormLoading = True
            Dim strNewCode As String = EntryPoint._mainForm.GoToLastRow(0)
            If strNewCode.Trim <> "" Then
                cboSiblings.SelectedValue = strNewCode
                dtpEffDate.Value = strNewCode
                GetUtahTaxTables()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbPrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintScreen.Click, tsbPrintScreen.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Prints an image of the whole form.
            TELTANORFormPrinter.PrintForm(Me, True, True)
        Catch ex As Exception
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Handles only a selection the user made. In add or update mode it confirms abandoning unsaved
    ''' changes first. It then moves the main form's grid to the same key so both windows point at
    ''' the same record, copies the key into the date picker and reloads the table for it. Lookup
    ''' mode ignores the combo.
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSiblings.SelectedIndexChanged
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            If _FormLoading = True Then Exit Try  'Make sure this is the result of an interactive change by the user
            Me.Cursor = Cursors.WaitCursor

            If Mode = DATA_FORM_MODE.DATA_LOOKUP_MODE Then Exit Try

            If Mode = DATA_FORM_MODE.DATA_ADD_MODE OrElse Mode = DATA_FORM_MODE.DATA_UPDATE_MODE Then
                If Dirty AndAlso MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Try
            End If

            EntryPoint._mainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString, 0)
            dtpEffDate.Value = cboSiblings.SelectedValue

            GetUtahTaxTables()

        Catch ex As Exception
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub SaveSettings()
        Try

            ' Settings failures are ignored so that a missing or unreadable settings store never
            ' blocks closing.
            SaveCustomSettings.SaveFormSettings(Me, "")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LoadSettings()
        Try
            ' Restores the form's saved settings. Failures are ignored so the form still opens
            ' with its designer layout.
            SaveCustomSettings.LoadFormSettings(Me, 890, 700, "")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lookup mode returns False without doing anything. ValidateChildren first forces the
    ''' controls, including an open grid edit, to validate and push their values before anything
    ''' reads them. Add and update both go through UpdateUtahStateTaxTable, while delete sends only
    ''' the effective date as its key. _SaveSuceeded decides whether the main form is notified and
    ''' Dirty cleared. The return value reports only whether an exception escaped, not whether the
    ''' server accepted the change.
    ''' </summary>
    Private Function Save() As Object Implements _IComplicatedMasterFile.Save
        Try
            If Mode = DATA_FORM_MODE.DATA_LOOKUP_MODE Then Return False
            Try
                Me.ValidateChildren()
            Catch ex As Exception
            End Try

            ' Reset first so that a stale True from an earlier save is never read as this save's
            ' result.
            _SaveSuceeded = False
            If _boofromDelete = False Then
                Select Case Mode
                    Case DATA_FORM_MODE.DATA_ADD_MODE
                        UpdateUtahStateTaxTable()
                    Case DATA_FORM_MODE.DATA_UPDATE_MODE
                        UpdateUtahStateTaxTable()
                End Select
            End If

            If _boofromDelete = True Then
                Dim strKey As String = getCCYYMMDDStringFromDate(dtpEffDate.DateOnScreen)
                ' The code treats "03" as success and "04" as failure, with details in
                ' GlobalServerCalls._LastErrorInfo. Any other answer leaves _SaveSuceeded False
                ' and shows no message.
                Dim o As String = GlobalServerCalls.CallForUtahStateRetirementTable_Delete(UserDiNo, UserYear, strKey)
                If o = "03" Then
                    DisplayMessage("Delete Succeeded!")
                    MessageBox.Show("Delete Succeeded!", "UpdateUtahStateRetirementTable")
                    _SaveSuceeded = True
                    ' The main form removes the record by MasterFile.Key; Activate then brings
                    ' this form back to the front.
                    EntryPoint._mainForm.MFDeleted(Me.MasterFile.Key)
                    Me.Activate()

                ElseIf o = "04" Then
                    ' Line breaks are stripped for the one-line status label; the message box
                    ' below keeps them.
                    DisplayMessage(Replace(GlobalServerCalls._LastErrorInfo, vbCrLf, ""))
                    MessageBox.Show(GlobalServerCalls._LastErrorInfo, "Delete failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    _SaveSuceeded = False
                End If
            End If

            ' Only a confirmed server success reaches this block. Deletes were already reported
            ' above, so only add and update notify the main form here, and Dirty is cleared in all
            ' three cases.
            If _SaveSuceeded = True Then
                If _boofromDelete = False Then
                    Select Case Mode
                        Case DATA_FORM_MODE.DATA_UPDATE_MODE
                            EntryPoint._mainForm.MFChanged(Me.MasterFile.Key)
                            Me.Activate()
                        Case DATA_FORM_MODE.DATA_ADD_MODE
                            EntryPoint._mainForm.MFAdded(Me.MasterFile.Key, "", 1)
                            Me.Activate()
                        Case Else
                    End Select
                End If
                Dirty = False
            End If
            Me.Cursor = Cursors.Default
            Return True
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the grid as range triplets: columns 0 to 2 form one triplet and columns 3 to 5 another
    ''' on each row. A filled first value requires the other two, and each value may be no greater
    ''' than 1. Accepted triplets go into _HoldFTEDates, which is sorted by PerFrom, scanned against
    ''' the previous row, and then written back to the grid. Errors inside the checking block are
    ''' swallowed and the rewrite still runs; an exception there returns False.
    ''' </summary>
    Private Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify

        Me.ValidateChildren()

        Try
            Dim intRow As Integer
            Dim dr As DataRow
            Dim dvSort As DataView
            Dim dblHighFrom As Double

            With qgFTE
                Try
                    _HoldFTEDates.Rows.Clear()
                    For intRow = 0 To .RowCount - 1
                        If .Item(_GRD_RS, intRow).Value.ToString <> "" Then
                            If .Item(_GRD_RS, intRow).Value.ToString > 1 Then
                                DisplayMessage("From value may not be greater than 1.0000.")
                                Return False
                            ElseIf .Item(_GRD_SDED, intRow).Value.ToString = "" Then
                                DisplayMessage("To value is required if From value is entered.")
                                Return False
                            ElseIf .Item(_GRD_SDED, intRow).Value.ToString > 1 Then
                                DisplayMessage("To value may not be greater than 1.0000.")
                                Return False
                            ElseIf .Item(_GRD_EE_RATE, intRow).Value.ToString = "" Then
                                DisplayMessage("FTE value is required if From value is entered.")
                                Return False
                            ElseIf .Item(_GRD_EE_RATE, intRow).Value.ToString > 1 Then
                                DisplayMessage("FTE value may not be greater than 1.0000.")
                                Return False
                            End If
                            dr = _HoldFTEDates.NewRow
                            dr("PerFrom") = .Item(_GRD_RS, intRow).Value.ToString
                            dr("PerTo") = .Item(_GRD_SDED, intRow).Value.ToString
                            dr("FTE") = .Item(_GRD_EE_RATE, intRow).Value.ToString
                            _HoldFTEDates.Rows.Add(dr)
                        Else
                            If .Item(_GRD_SDED, intRow).Value.ToString <> "" _
                                OrElse .Item(_GRD_EE_RATE, intRow).Value.ToString <> "" Then
                                DisplayMessage("From value is required if To or FTE value is entered.")
                                Return False
                            End If
                        End If
                        If .Item(_GRD_EE_RATE_S, intRow).Value.ToString <> "" Then
                            If .Item(_GRD_EE_RATE_S, intRow).Value.ToString > 1 Then
                                DisplayMessage("From value may not be greater than 1.0000.")
                                Return False
                            ElseIf .Item(_GRD_BO_RATE, intRow).Value.ToString = "" Then
                                DisplayMessage("To value is required if From value is entered.")
                                Return False
                            ElseIf .Item(_GRD_BO_RATE, intRow).Value.ToString > 1 Then
                                DisplayMessage("To value may not be greater than 1.0000.")
                                Return False
                            ElseIf .Item(_GRD_ER_RATE, intRow).Value.ToString = "" Then
                                DisplayMessage("FTE value is required if From value is entered.")
                                Return False
                            ElseIf .Item(_GRD_ER_RATE, intRow).Value.ToString > 1 Then
                                DisplayMessage("FTE value may not be greater than 1.0000.")
                                Return False
                            End If
                            dr = _HoldFTEDates.NewRow
                            dr("PerFrom") = .Item(_GRD_EE_RATE_S, intRow).Value.ToString
                            dr("PerTo") = .Item(_GRD_BO_RATE, intRow).Value.ToString
                            dr("FTE") = .Item(_GRD_ER_RATE, intRow).Value.ToString
                            _HoldFTEDates.Rows.Add(dr)
                        Else
                            If .Item(_GRD_BO_RATE, intRow).Value.ToString <> "" _
                                OrElse .Item(_GRD_ER_RATE, intRow).Value.ToString <> "" Then
                                DisplayMessage("From value is required if To or FTE value is entered.")
                                Return False
                            End If
                        End If
                    Next
                    ' A grid with no filled triplet fails verification.
                    If _HoldFTEDates.Rows.Count = 0 Then
                        DisplayMessage("At least one range must be entered.")
                        Return False
                    End If
                    ' After sorting by PerFrom, each start needs comparing only with the value
                    ' carried over from the previous row.
                    dvSort = New DataView(_HoldFTEDates)
                    dvSort.Sort = "PerFrom asc"
                    _HoldFTEDates = dvSort.ToTable
                    _HoldFTEDates.AcceptChanges()
                    dblHighFrom = -1
                    For Each dr In _HoldFTEDates.Rows
                        If dblHighFrom >= dr("PerFrom").ToString Then
                            DisplayMessage("Overlapping values found.")
                            Return False
                        Else
                            dblHighFrom = dr("PerFrom").ToString
                            dblHighFrom = dr("PerTo").ToString
                        End If
                    Next
                Catch ex As Exception
                End Try
            End With

            ' Writes the sorted triplets back two per grid row, alternating between the first and
            ' second group of three columns. ndxStore advances after every second triplet. The
            ' remaining slots up to index 19 are then blanked the same way.
            Dim ndx As Integer = 0
            Dim ndxStore As Integer = 0
            For Each dr In _HoldFTEDates.Rows
                If ndx Mod 2 = 0 Then
                    qgFTE.Item(_GRD_RS, ndxStore).Value = CDbl(dr("PerFrom")).ToString("f4")
                    qgFTE.Item(_GRD_SDED, ndxStore).Value = CDbl(dr("PerTo")).ToString("f4")
                    qgFTE.Item(_GRD_EE_RATE, ndxStore).Value = CDbl(dr("FTE")).ToString("f4")
                Else
                    qgFTE.Item(_GRD_EE_RATE_S, ndxStore).Value = CDbl(dr("PerFrom")).ToString("f4")
                    qgFTE.Item(_GRD_BO_RATE, ndxStore).Value = CDbl(dr("PerTo")).ToString("f4")
                    qgFTE.Item(_GRD_ER_RATE, ndxStore).Value = CDbl(dr("FTE")).ToString("f4")
                    ndxStore += 1
                End If
                ndx += 1
            Next
            For ndx = ndx To 19
                If ndx Mod 2 = 0 Then
                    qgFTE.Item(_GRD_RS, ndxStore).Value = ""
                    qgFTE.Item(_GRD_SDED, ndxStore).Value = ""
                    qgFTE.Item(_GRD_EE_RATE, ndxStore).Value = ""
                Else
                    qgFTE.Item(_GRD_EE_RATE_S, ndxStore).Value = ""
                    qgFTE.Item(_GRD_BO_RATE, ndxStore).Value = ""
                    qgFTE.Item(_GRD_ER_RATE, ndxStore).Value = ""
                    ndxStore += 1
                End If
            Next


        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Walks only the form's top-level controls, so controls inside containers keep their values.
    ''' Text boxes are emptied except txtFY, combos are reset and check boxes unchecked. Each
    ''' failure is swallowed so one control cannot stop the rest.
    ''' </summary>
    Private Sub ClearScreen()
        Try
            Dim ctl As Control

            For Each ctl In Me.Controls
                Select Case TypeName(ctl)
                    Case "TELTANORTextBox"
                        Select Case ctl.Name
                            Case "txtFY"
                                'do nothing, leave year alone.
                            Case Else
                                ctl.Text = ""
                        End Select
                    ' Tries "", then " ", then "0" as the combo's value, stopping at the first one
                    ' the list accepts, which is detected by SelectedValue no longer being
                    ' Nothing. A combo that contains none of these keeps Nothing.
                    Case "TELTANORComboBox"
                        Dim cbo As TELTANORComboBox = CType(ctl, TELTANORComboBox)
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
                    Case "TELTANORCheckBox"
                        CType(ctl, TELTANORCheckBox).Checked = False
                End Select
            Next
            ctl = Nothing
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets the toolbar and menu for the current mode. DATA_ADD_MODE has no case here, so in add
    ''' mode the buttons keep whatever state they already had.
    ''' </summary>
    Private Sub EnableDisableFields()
        Try
            Select Case Mode
                Case DATA_FORM_MODE.DATA_LOOKUP_MODE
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
                Case DATA_FORM_MODE.DATA_UPDATE_MODE
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    ' The menu and toolbar versions of each button are kept in step, and the main
                    ' form's position decides which way navigation can go.
                    mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow
                    tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow
                ' Inactive mode disables every top-level control except tool and menu strips, so
                ' navigation still works while nothing can be edited.
                Case DATA_FORM_MODE.DATA_INACTIVE_MODE
                    mnuSave.Enabled = False
                    tsbSave.Enabled = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow
                    tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow
                    Dim ctl As Control
                    For Each ctl In Me.Controls
                        If TypeOf (ctl) Is ToolStrip OrElse TypeOf (ctl) Is MenuStrip Then
                            'Leave ToolStrips enabled
                        Else
                            ctl.Enabled = False
                        End If
                    Next
                    ' The grid is re-enabled without editing so its rows can still be scrolled and
                    ' read.
                    qgFTE.Enabled = True
                    qgFTE.Editable = False
            End Select

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows the mode name on the status strip, swallowing any failure there, and clears Dirty when
    ''' the form becomes inactive.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        Try
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception
        End Try
        If datamode = DATA_FORM_MODE.DATA_INACTIVE_MODE Then Dirty = False
    End Sub

    ''' <summary>
    ''' Creates the status strip manager that the Dirty setter and SetFormMode depend on. Mode is
    ''' read at this point as DMode, so the caller has to set Mode before the form loads for the
    ''' strip to reflect it.
    ''' </summary>
    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(CanOpenClose:=True, _
                                        CanSave:=True, _
                                        CanDelete:=True, _
                                        CanUndelete:=False, _
                                        CanAdd:=True, _
                                        CanChange:=True, _
                                        CanLookup:=True, _
                                        CanClear:=True, _
                                        OnFirstRecord:=True, _
                                        DatabaseType:=TELTANORStatusStripMode.DBROOTFILE_SS, _
                                        DMode:=Mode)
        ssStatus.BringToFront()
        ' The caption combines _MyTitle with the user's district number and the current district
        ' name.
        SetupFormCaption(Me, _MyTitle, UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")
    End Sub

    Private Sub SetupIcons()
        ' The same icon is applied to each menu item and to its toolbar twin. The tooltips list
        ' the keyboard shortcuts.
        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")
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
    ''' Joins three parts with "-": the trimmed ID, the date formatted by getMMDDYYYYDateFromDate,
    ''' and the time. The time is zero-padded to eight digits before GetTimeFormatted sees it, so
    ''' the 0 passed by LoadUtahTables becomes "00000000". Any failure returns an empty string.
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Integer) As String
        CreateAuditInfo = ""
        Try
            CreateAuditInfo = _
              strID.Trim & "-" & _
              getMMDDYYYYDateFromDate(strDate) & "-" & _
              GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Writes to the status label, guarding against a label that does not exist yet. This is also
    ''' how the main form shows messages here through the interface.
    ''' </summary>
    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            If tslStatus Is Nothing Then Exit Sub
            tslStatus.Text = pstrMessage
        Catch ex As Exception
        End Try
    End Sub

#Region " DATABASE OPERATIONS"
    ''' <summary>
    ''' Copies the main grid's current row into the form. In add mode with ModeAddNoPreload it stops
    ''' at once. Otherwise it selects the matching sibling and fills the description and date from
    ''' _Siblings, all with _FormLoading raised so that neither the combo nor the description change
    ''' handler reacts.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Try

            _FormLoading = True
            Select Case Mode
                Case DATA_FORM_MODE.DATA_ADD_MODE
                    If ModeAddNoPreload Then
                        Exit Try
                    End If
                Case DATA_FORM_MODE.DATA_LOOKUP_MODE
                Case Else
            End Select

            Try

                ' Column 0 of the main grid's current row holds the sibling date.
                ' FormatTELTANORDate converts it to the same form as _Siblings.Key so that both
                ' the combo and the filter can match it.
                Dim strKey As String = FormatTELTANORDate(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim)
                cboSiblings.SelectedValue = strKey
                Dim strFilterExpression As String = "Key = '" & strKey & "'"
                Dim dvSiblings = New DataView(_Siblings, _
                                                strFilterExpression, _
                                                "Key", _
                                                DataViewRowState.CurrentRows)

                ' If no sibling has this key, the description and date keep their previous values.
                If dvSiblings.Count = 0 Then Exit Try
                txtDescription.Text = dvSiblings.Item(0)("DisplayDesc").ToString
                dtpEffDate.DateOnScreen = dvSiblings.Item(0)("Key").ToString

            Catch

            End Try


        Catch ex As Exception

        Finally
            _FormLoading = False
        End Try
        ' Runs outside the Try so the toolbar is refreshed even when the lookup fails.
        EnableDisableFields()
    End Sub

    Private _FTEDates As New DataTable("_FTEDates")
    Private _HoldFTEDates As New DataTable("_HoldFTEDates")
    Private _GettingTT16Tables As Boolean

    ''' <summary>
    ''' Asks the server for the master-file record named by _MasterFile.SecurityID. It parses the
    ''' answer only when the code is "03", and reports True when the parsed record has an effective
    ''' date. Every failure path returns False.
    ''' </summary>
    Public Function DoesRecordExist() As Boolean
        Try
            Dim tmp As New GlobalServerCalls.RecordCall
            Dim x As New TXUTRET
            With tmp
                .District = UserDiNo
                .FY = UserYear
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
                Dim retcode = GlobalServerCalls.CallForMasterfileRecord(tmp, GlobalServerCalls.MFOption.MF_OPTION_GET, True, 0, 0)
                If retcode = "03" Then
                    Try

                        ' Only the leading TXUTRET.GetSize characters for the server's data type
                        ' are parsed out of _LastMFRecord. If parsing fails, x stays as the new
                        ' TXUTRET.
                        x = x.FromString(GlobalServerCalls._LastMFRecord.Substring(0, TELTANORSystem.Databases.PERPAY.TXUTRET.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                    Catch ex As Exception
                    End Try
                End If
            End With
            If Not IsNothing(x.TxutretEffDate) Then Return True Else Return False
        Catch

        End Try
        Return False
    End Function

    ''' <summary>
    ''' Rebuilds _Siblings and rebinds cboSiblings from the list that
    ''' EntryPoint._mainForm.GetAllSiblings returns, sorted by date. It then selects the main grid's
    ''' current row and loads that table. _FormLoading stays raised throughout, so none of these
    ''' steps counts as a user change.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        'These should be in date sequence
        'Entries OnScreen:
        'Key:         01/31/2004, 02/29/2004, 03/31/2004
        'Description  01/31/2004, 02/29/2004, 03/31/2004
        'DisplayDesc  Utah 1/31/04...    etc

        Try
            _FormLoading = True
            _Siblings = New DataTable
            With _Siblings
                .Clear()
                .Columns.Add("Key", Type.GetType("System.String"))
                .Columns.Add("Description", Type.GetType("System.String"))
                .Columns.Add("DisplayDesc", Type.GetType("System.String"))
            End With

            Dim x() As String
            Dim i As Integer
            Dim ud As New SortedDictionary(Of Date, String)
            Dim dt As Date
            Dim strDesc As String

            x = EntryPoint._mainForm.GetAllSiblings(0, 1, -1)
            For i = 0 To UBound(x)
                ' Each sibling string carries a date in its first 30 characters and the
                ' description after that. Strings whose first part is not a date are skipped.
                If IsDate(Trim(Mid(x(i), 1, 30))) Then
                    Try
                        ' The SortedDictionary orders siblings by date rather than text, so
                        ' 12/31/2003 comes before 01/31/2004 even though "01/..." sorts first as
                        ' text. A repeated date throws on Add and is skipped, keeping the first
                        ' description.
                        ud.Add(CDate(Trim(Mid(x(i), 1, 30))), Trim(Mid(x(i), 31)))
                    Catch ex As Exception
                    End Try
                End If
            Next

            Dim dr As DataRow
            Dim sli As TELTANORListItem

            For Each dt In ud.Keys
                strDesc = ud(dt)
                sli = New TELTANORListItem(FormatTELTANORDate(dt) & " : " & strDesc.ToString)
                dr = _Siblings.NewRow
                dr("Key") = FormatTELTANORDate(dt)
                dr("Description") = sli
                dr("DisplayDesc") = strDesc.ToString
                _Siblings.Rows.Add(dr)
            Next

            With cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"

                ' Any failure here, such as no current row in the main grid, is swallowed, so the
                ' combo stays filled even when nothing can be selected.
                Try
                    .SelectedValue = FormatTELTANORDate(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim)
                    dtpEffDate.Value = cboSiblings.SelectedValue
                    ' Under Mono, Shown has already run inside Show, before this date was set.
                    GetUtahTaxTables()
                Catch
                End Try

            End With

        Catch
        Finally
            _FormLoading = False
        End Try
    End Sub


    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord
    End Sub


    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
    End Sub


    ''' <summary>
    ''' Shared, like _IsProcessing: it unregisters itself from the server timeout notification and
    ''' clears the processing flag for every instance.
    ''' </summary>
    Friend Shared Sub HandleTimeout(ByVal sender As Object)
        Try
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch
        End Try
        _IsProcessing = False
    End Sub
#End Region
#Region " DATA ENTRY EVENTS "
    ''' <summary>
    ''' Handles both description edits and grid cell changes. Changes made while loading a record or
    ''' fetching a table are ignored, so only user edits mark the form dirty.
    ''' </summary>
    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged, qgFTE.CellValueChanged
        If _FormLoading OrElse _GettingTT16Tables Then Exit Sub
        Dirty = True
    End Sub


    Private Function GetCurrentCode() As String
        GetCurrentCode = ""
        Dim intCodeLen As Integer = 1
        For intCodeLen = 2 To 5
        Next
    End Function

#End Region

#Region "Grid Events"
    ''' <summary>
    ''' Normalises a value when its cell leaves edit mode. Only the RS column and the six rate
    ''' columns are reformatted; other columns keep the text as typed.
    ''' </summary>
    Private Sub qgFTE_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles qgFTE.CellEndEdit
        Dim intRow As Integer = e.RowIndex
        Dim intCol As Integer = e.ColumnIndex

        Dim strValue As String
        Dim objCell As DataGridViewCell = qgFTE.Rows(intRow).Cells(intCol)

        Select Case qgFTE.CurrentCell.ColumnIndex
            Case _GRD_RS
                Try
                    strValue = qgFTE.Rows(e.RowIndex).Cells(qgFTE.Columns(e.ColumnIndex).Index).Value
                    If strValue <> vbNullString Then
                        If strValue <> "" Then
                            Try
                                ' RS values are kept as two digits, so "1" becomes "01". That is
                                ' the form FillUtahStateTaxTable compares against when it picks
                                ' the 01 and 02 rows.
                                qgFTE.Item(e.ColumnIndex, e.RowIndex).Value = strValue.ToString.PadLeft(2, "0"c)
                            Catch
                                qgFTE.SetCellValue(e.ColumnIndex, e.RowIndex, "")
                            End Try
                        Else
                            qgFTE.SetCellValue(e.ColumnIndex, e.RowIndex, "")
                        End If
                    End If
                Catch ex As Exception

                End Try
            Case _GRD_EE_RATE, _GRD_BO_RATE, _GRD_ER_RATE, _
                 _GRD_401K_RT, _GRD_457_RT, _GRD_OTHER
                Try
                    strValue = qgFTE.Rows(e.RowIndex).Cells(qgFTE.Columns(e.ColumnIndex).Index).Value
                    If strValue <> vbNullString Then
                        If strValue <> "" Then
                            Try
                                ' Rates are normalised to four decimals, so "6.5" becomes
                                ' "6.5000". Text that CDbl cannot read empties the cell instead.
                                qgFTE.Item(e.ColumnIndex, e.RowIndex).Value = CDbl(strValue).ToString("f4")

                            Catch ex As Exception
                                qgFTE.SetCellValue(e.ColumnIndex, e.RowIndex, "")
                            End Try
                        Else
                            qgFTE.SetCellValue(e.ColumnIndex, e.RowIndex, "")
                        End If
                    End If
                Catch ex As Exception

                End Try
        End Select
        ' Commits the reformatted value so that it reaches the bound DataRow.
        qgFTE.EndEdit()
    End Sub

    ''' <summary>
    ''' Configures the editing control each time a cell opens for editing, based on its column. The
    ''' S combo column has no case and keeps its default editor.
    ''' </summary>
    Private Sub qgFTE_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles qgFTE.EditingControlShowing
        Select Case qgFTE.CurrentCell.ColumnIndex
            Case _GRD_RS
                Dim qtxtColumnFrom As New TELTANORTextBox
                qtxtColumnFrom = TryCast(e.Control, TELTANORTextBox)
                ' RS accepts at most two numeric characters, which matches the two-digit padding
                ' applied in qgFTE_CellEndEdit.
                qtxtColumnFrom.MaxLength = 2
                qtxtColumnFrom.ContentSpec = TELTANORTextSpec.Number
            Case _GRD_EE_RATE, _GRD_BO_RATE, _GRD_ER_RATE, _
                 _GRD_401K_RT, _GRD_457_RT, _GRD_OTHER
                ' Rate cells accept up to 99.9999 with four decimals, no sign, no dollar sign and
                ' no commas. These are percentages, and FillUtahStateTaxTable divides them by 100.
                Dim qmtxtColumnPayRate As TELTANORMoneyTextBoxEditingControl = TryCast(e.Control, TELTANORMoneyTextBoxEditingControl)
                qmtxtColumnPayRate.DisplayZeroWhenEmpty = True
                qmtxtColumnPayRate.DisplayDollarSign = False
                qmtxtColumnPayRate.DisplayCommas = False
                qmtxtColumnPayRate.MoneyPrecision = 4
                qmtxtColumnPayRate.MaxAmount = 99.9999
                qmtxtColumnPayRate.AllowNegativeNumbers = False
                qmtxtColumnPayRate.MaxLength = 7

            ' SDed and Fund accept up to four characters of any kind; the T column accepts one.
            Case _GRD_SDED, _GRD_FUND
                Dim qtxtColumnFTE As New TELTANORTextBox
                qtxtColumnFTE = TryCast(e.Control, TELTANORTextBox)
                qtxtColumnFTE.MaxLength = 4
                qtxtColumnFTE.ContentSpec = TELTANORTextSpec.None
            Case _GRD_T
                Dim qtxtColumnFTE As New TELTANORTextBox
                qtxtColumnFTE = TryCast(e.Control, TELTANORTextBox)
                qtxtColumnFTE.MaxLength = 1
                qtxtColumnFTE.ContentSpec = TELTANORTextSpec.None

        End Select
    End Sub
#End Region

#Region "StateTaxTables"
    ''' <summary>
    ''' Fetches the table for the date in dtpEffDate and loads it by assigning the TXUTRET property.
    ''' An empty or zero date does nothing at all, leaving both the grid and Dirty unchanged.
    ''' </summary>
    Private Sub GetUtahTaxTables()
        Dim dt As Date = dtpEffDate.DateOnScreen
        If IsDate(dt) AndAlso Not isZeroDate(dt) Then
            Dim str As String = getCCYYMMDDStringFromDate(dt)
            ' _GettingTT16Tables keeps the grid changes made during the load from marking the form
            ' dirty. Dirty is then reset explicitly because the description may have changed as
            ' well.
            _GettingTT16Tables = True
            TXUTRET = GlobalServerCalls.CallForUtahRetirementTable(UserDiNo, UserYear, str)
            _GettingTT16Tables = False
            Dirty = False
        End If
    End Sub
    ''' <summary>
    ''' A zero effective date in the server's answer means no table exists for that date.
    ''' </summary>
    Private Function DoesTT16Exist(EffDate As Date) As Boolean
        Dim retTable As TXUTRET = GlobalServerCalls.CallForUtahRetirementTable(UserDiNo, UserYear, getCCYYMMDDStringFromDate(EffDate))
        If Not isZeroDate(retTable.TxutretEffDate) Then Return True Else Return False
    End Function

    Private _SaveSuceeded As Boolean
    ''' <summary>
    ''' Builds the record from the grid first, then checks the date. A missing date, or a duplicate
    ''' date in add mode, returns with a warning and leaves _SaveSuceeded False, so Save neither
    ''' notifies the main form nor clears Dirty.
    ''' </summary>
    Private Sub UpdateUtahStateTaxTable()
        Dim retirementTable As TXUTRET = FillUtahStateTaxTable()
        Dim str As String

        Dim dt As Date = dtpEffDate.DateOnScreen
        Dim ret As String = ""
        If IsDate(dt) AndAlso Not isZeroDate(dt) Then
            str = getCCYYMMDDStringFromDate(dt)
        Else
            MessageBox.Show("Please enter an effective date.", "Change Retirement Table", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        ' Only adds check for an existing table, so an add cannot replace one with the same date;
        ' updates go straight to the server.
        If Mode = DATA_FORM_MODE.DATA_ADD_MODE AndAlso DoesTT16Exist(dt) Then
            MessageBox.Show("A Retirement Table with this Effective Date already exists", "Add Retirement Table", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return

        End If

        Select Case Mode
            Case DATA_FORM_MODE.DATA_UPDATE_MODE
                ' The two trailing flags are (False, True) for update and (True, False) for add.
                ' They are passed unchanged to the server call.
                ret = GlobalServerCalls.CallForUtahStateRetirementTable_UpdateAdd(UserDiNo, UserYear, str, retirementTable, False, True)
            Case DATA_FORM_MODE.DATA_ADD_MODE
                ret = GlobalServerCalls.CallForUtahStateRetirementTable_UpdateAdd(UserDiNo, UserYear, str, retirementTable, True, False)
        End Select

        ' The same "03" and "04" answers are handled as in the delete branch of Save.
        If ret = "03" Then
            DisplayMessage("Save Succeeded!")
            MessageBox.Show("Save Succeeded!", "UpdateUtahStateRetirementTable")
            _SaveSuceeded = True
        ElseIf ret = "04" Then
            DisplayMessage(Replace(GlobalServerCalls._LastErrorInfo, vbCrLf, ""))
            MessageBox.Show(GlobalServerCalls._LastErrorInfo, "Update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _SaveSuceeded = False
        End If
    End Sub

    ''' <summary>
    ''' Copies _TXUTRET into the description and the grid, then shows the audit text and refreshes
    ''' the toolbar. Any exception stops the copy part way and is swallowed.
    ''' </summary>
    Private Sub LoadUtahTables()
        Try
            With _TXUTRET
                txtDescription.Text = .TxutretComment

                ' The grid leaves its current cell before its rows go (Mono keeps a cell being
                ' edited on a removed row).
                qgFTE.CurrentCell = Nothing
                _UtahRates.Rows.Clear()
                Dim dr As DataRow
                Dim x As Integer = 0
                ' Always produces eight rows, one for each slot from 0 to 7. An empty RS slot
                ' still gets a blank row, so grid row n stays aligned with array slot n;
                ' FillUtahStateTaxTable depends on this when it writes row n back to slot n.
                Do
                    If Trim(.TxutretXRs(x)) <> "" Then
                        dr = _UtahRates.NewRow
                        dr(_GRD_NAME_RS) = .TxutretXRs(x)
                        dr(_GRD_NAME_SDED) = .TxutretXSded(x)
                        ' Rates are stored as fractions and shown as percentages: 0.0675 becomes
                        ' 6.75 and is shown as "6.7500" under N4.
                        dr(_GRD_NAME_EE_RATE) = (CDbl(.TxutretXEeRate(x)) * 100).ToString("N4")
                        dr(_GRD_NAME_EE_RATE_S) = .TxutretXEeTs(x)
                        dr(_GRD_NAME_BO_RATE) = (CDbl(.TxutretXBoRate(x)) * 100).ToString("N4")
                        dr(_GRD_NAME_ER_RATE) = (CDbl(.TxutretXErRate(x)) * 100).ToString("N4")
                        dr(_GRD_NAME_401K_RT) = (CDbl(.TxutretX401kRate(x)) * 100).ToString("N4")
                        dr(_GRD_NAME_457_RT) = (CDbl(.TxutretX457Rate(x)) * 100).ToString("N4")
                        dr(_GRD_NAME_OTHER) = (CDbl(.TxutretXOthRate(x)) * 100).ToString("N4")
                        dr(_GRD_NAME_FUND) = .TxutretXFund(x)
                        dr(_GRD_NAME_T) = .TxutretXUsrsType(x)
                        _UtahRates.Rows.Add(dr)
                    Else
                        dr = _UtahRates.NewRow
                        _UtahRates.Rows.Add(dr)
                    End If
                    x += 1
                Loop While x <= 7
                ' Time 0 is passed, so the audit text always ends in the formatted form of
                ' "00000000".
                tslAudit.Text = CreateAuditInfo(.TxutretAuditId, .TxutretAuditDate, 0)
                EnableDisableFields()
            End With
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Builds a new TXUTRET from the form: description, effective date and one slot per grid row
    ''' that has an RS value, with percentage rates converted back to fractions. It then derives the
    ''' summary rates from the RS 01 and RS 02 rows. Any exception is swallowed and the record is
    ''' returned as far as it was filled.
    ''' </summary>
    Private Function FillUtahStateTaxTable() As TXUTRET
        Dim tempTxutret As New TXUTRET
        Dim rs01Row, rs02Row As Integer
        rs01Row = -1
        rs02Row = -1
        Dim ndx As Integer
        Try
            If Mode = DATA_FORM_MODE.DATA_ADD_MODE Then
                With tempTxutret
                    ' In add mode the summary rates start at zero, so a table without RS 01 or RS
                    ' 02 rows is saved with zeros in those fields.
                    .TxutretCeRate = 0
                    .TxutretComment = ""
                    .TxutretCrRate = 0
                    .TxutretNeRate = 0
                    .TxutretNr401kRate = 0
                    .TxutretNrRate = 0
                End With
            End If
            With tempTxutret
                .TxutretComment = txtDescription.Text
                .TxutretEffDate = dtpEffDate.DateOnScreen
                ' A fixed marker value written on every save.
                .TxutretRateTableValid = "**"

                ' ReDim (10) gives eleven slots, 0 to 10. The loop below clears all of them, and
                ' only rows present in the grid overwrite a slot.
                ReDim .TxutretX401kRate(10)
                ReDim .TxutretX457Rate(10)
                ReDim .TxutretXBoRate(10)
                ReDim .TxutretXEeRate(10)
                ReDim .TxutretXEeTs(10)
                ReDim .TxutretXErRate(10)
                ReDim .TxutretXFund(10)
                ReDim .TxutretXOthRate(10)
                ReDim .TxutretXRs(10)
                ReDim .TxutretXSded(10)
                ReDim .TxutretXUsrsType(10)

                For ndx = 0 To _GRD_T
                    .TxutretXRs(ndx) = ""
                    .TxutretXSded(ndx) = ""
                    .TxutretXEeRate(ndx) = 0
                    .TxutretXEeTs(ndx) = ""
                    .TxutretXBoRate(ndx) = 0
                    .TxutretXErRate(ndx) = 0
                    .TxutretX401kRate(ndx) = 0
                    .TxutretX457Rate(ndx) = 0
                    .TxutretXOthRate(ndx) = 0
                    .TxutretXFund(ndx) = ""
                    .TxutretXUsrsType(ndx) = ""
                Next
                With qgFTE
                    For ndx = 0 To .RowCount - 1
                        ' Rows with a blank RS are skipped, leaving that slot with blank text and
                        ' zero rates.
                        If .Item(_GRD_RS, ndx).Value.ToString <> "" Then
                            If .Item(_GRD_RS, ndx).Value.ToString.PadLeft(2, "0"c) = "01" Then
                                rs01Row = ndx
                            End If
                            If .Item(_GRD_RS, ndx).Value.ToString.PadLeft(2, "0"c) = "02" Then
                                rs02Row = ndx
                            End If
                            tempTxutret.TxutretXRs(ndx) = .Item(_GRD_RS, ndx).Value.ToString
                            tempTxutret.TxutretXSded(ndx) = .Item(_GRD_SDED, ndx).Value.ToString
                            If IsNumeric(.Item(_GRD_EE_RATE, ndx).Value.ToString) Then
                                ' The grid shows percentages, so dividing by 100 restores the
                                ' stored fraction: "6.7500" gives 0.0675. Text that is not numeric
                                ' saves as 0.
                                tempTxutret.TxutretXEeRate(ndx) = CDbl(.Item(_GRD_EE_RATE, ndx).Value.ToString) / 100
                            Else
                                tempTxutret.TxutretXEeRate(ndx) = 0
                            End If
                            tempTxutret.TxutretXEeTs(ndx) = .Item(_GRD_EE_RATE_S, ndx).Value.ToString
                            If IsNumeric(.Item(_GRD_BO_RATE, ndx).Value.ToString) Then
                                tempTxutret.TxutretXBoRate(ndx) = CDbl(.Item(_GRD_BO_RATE, ndx).Value.ToString) / 100
                            Else
                                tempTxutret.TxutretXBoRate(ndx) = 0
                            End If

                            If IsNumeric(.Item(_GRD_ER_RATE, ndx).Value.ToString) Then
                                tempTxutret.TxutretXErRate(ndx) = CDbl(.Item(_GRD_ER_RATE, ndx).Value.ToString) / 100
                            Else
                                tempTxutret.TxutretXErRate(ndx) = 0
                            End If
                            If IsNumeric(.Item(_GRD_401K_RT, ndx).Value.ToString) Then
                                tempTxutret.TxutretX401kRate(ndx) = CDbl(.Item(_GRD_401K_RT, ndx).Value.ToString) / 100
                            Else
                                tempTxutret.TxutretX401kRate(ndx) = 0
                            End If
                            If IsNumeric(.Item(_GRD_457_RT, ndx).Value.ToString) Then
                                tempTxutret.TxutretX457Rate(ndx) = CDbl(.Item(_GRD_457_RT, ndx).Value.ToString) / 100
                            Else
                                tempTxutret.TxutretX457Rate(ndx) = 0
                            End If
                            If IsNumeric(.Item(_GRD_OTHER, ndx).Value.ToString) Then
                                tempTxutret.TxutretXOthRate(ndx) = CDbl(.Item(_GRD_OTHER, ndx).Value.ToString) / 100
                            Else
                                tempTxutret.TxutretXOthRate(ndx) = 0
                            End If
                            tempTxutret.TxutretXFund(ndx) = .Item(_GRD_FUND, ndx).Value.ToString
                            tempTxutret.TxutretXUsrsType(ndx) = .Item(_GRD_T, ndx).Value.ToString
                        End If
                    Next
                End With
                ' The summary rates come from the RS 01 and RS 02 rows. For an RS 01 row with EE
                ' 0.0675 and BO 0.0050, TxutretNeRate becomes 0.0725, and the ER and 401k rates
                ' are copied as they are. If several rows share an RS value, the last one wins.
                If rs01Row <> -1 Then
                    .TxutretNeRate = CDec(.TxutretXEeRate(rs01Row)) + CDec(.TxutretXBoRate(rs01Row))
                    .TxutretNrRate = CDec(.TxutretXErRate(rs01Row))
                    .TxutretNr401kRate = CDec(.TxutretX401kRate(rs01Row))
                End If
                If rs02Row <> -1 Then
                    .TxutretCeRate = CDec(.TxutretXEeRate(rs02Row)) + CDec(.TxutretXBoRate(rs02Row))
                    .TxutretCrRate = CDec(.TxutretXErRate(rs02Row))
                End If
            End With
        Catch ex As Exception
        End Try

        Return tempTxutret
    End Function

    Private Function FillCaliforniaStateTaxTable() As TXSIT05
        Dim tempTxsit05 As New TXSIT05

        InitTT06Structure(tempTxsit05)

        Return tempTxsit05
    End Function

    Private Sub InitTT06Structure(ByRef temptxsit05 As TXSIT05)

    End Sub

    Private Sub SetSiblingsLabel()
    End Sub

    ''' <summary>
    ''' Empties the form for a record that was not found. The effective date is cleared only in add
    ''' mode, so in the other modes the date that was looked up stays visible.
    ''' </summary>
    Private Sub ClearForm()
        With _UtahRates
            If Mode = DATA_FORM_MODE.DATA_ADD_MODE Then
                dtpEffDate.ClearDate()
            End If
            txtDescription.Text = ""

            qgFTE.CurrentCell = Nothing
            .Rows.Clear()
            Dim x As Integer = 0
            ' Eight blank rows keep the grid the same size as a loaded table.
            Do
                Dim dr As DataRow
                dr = .NewRow
                .Rows.Add(dr)
                x += 1
            Loop While x <= 7
            ' Leaves _UtahRates with no pending row changes before the grid is rebuilt.
            .AcceptChanges()
            ' Columns are recreated and rebound to the emptied table.
            BuildGrid()
        End With
    End Sub

#End Region


End Class
