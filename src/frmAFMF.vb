' Edits one FTE master-file record made of From/To/FTE ranges held in twenty slots, shown two per
' row across a ten-row grid bound to _FTEDates. On load the form builds the table and grid
' columns. It then either adds blank rows or fetches the record at the main form's current row and
' fills the grid through Setdata. Save runs Verify, which checks each range, sorts the ranges by
' From, rejects overlaps and rewrites the grid in sorted order; Save then copies the grid into
' _FTETable's slots and sends it as an add, update or delete. Navigation and the siblings combo
' move the main form's current row before reloading, with _FormLoading suppressing the combo
' handler during programmatic changes and Dirty driving every abandon-changes prompt.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY
Imports VelriLia.GlobalServerCalls
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Partial Public Class frmAFMF
    Implements _IComplicatedMasterFile

#Region " Member Variables and Public Properties "
    ''' <summary>
    ''' Supplies SecurityID, which is sent as MFID when fetching and padded into the record envelope
    ''' when saving; assigning it through MasterFile also sets the title.
    ''' </summary>
    Private _MasterFile As CMasterfile
    ''' <summary>
    ''' Created in SetUpStatusStrips during Load and Nothing before that; the Dirty setter writes
    ''' its marker into this manager's DirtyPanel.
    ''' </summary>
    Private _SSManager As TELTANORStatusStripManager
    ''' <summary>
    ''' Read by Load, Save, the toolbar handlers and EnableDisableFields to decide which actions run
    ''' and which controls are enabled.
    ''' </summary>
    Private _Mode As DATA_FORM_MODE
    Private _Dirty As Boolean
    Private _MyTitle As String
    ''' <summary>
    ''' Shared by every instance of the form; HandleTimeout resets it to False.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSocketProxy
    ''' <summary>
    ''' True while code changes the siblings combo or loads data, so
    ''' cboSiblings_SelectedIndexChanged returns at once instead of fetching the record a second
    ''' time.
    ''' </summary>
    Private _FormLoading As Boolean = False
    ''' <summary>
    ''' Read only in Load: in add mode, True shows a blank grid, while False fetches the main form's
    ''' current record as the starting content.
    ''' </summary>
    Private _ModeAddNoPreload As Boolean = False
    Private _InitialRow As Integer
    ''' <summary>
    ''' The record being edited, with parallel FteFromPer, FteToPer and FteAllowed arrays indexed by
    ''' slot. It is reset with Nothing before each fetch and before an add, and FteDiNo still being
    ''' Nothing afterwards is how the fetch code tells that nothing was parsed.
    ''' </summary>
    Private _FTETable As M_FTE_TABLE = Nothing
    Private msmfMasterFile As SimpleMasterFileData
    Private _LastVerifyError As String = ""
    ''' <summary>
    ''' Key/Description table rebuilt by LoadSiblings and bound to cboSiblings.
    ''' </summary>
    Private _Siblings As DataTable
    ''' <summary>
    ''' Grid data source: six text columns, ten rows, two ranges per row, so row r holds slots 2r
    ''' (left) and 2r+1 (right).
    ''' </summary>
    Private _FTEDates As New DataTable("_FTEDates")
    ''' <summary>
    ''' Work table filled by Verify with one row per entered range; Verify replaces it with a sorted
    ''' copy on each run.
    ''' </summary>
    Private _HoldFTEDates As New DataTable("_HoldFTEDates")
    Private _CurrentFormat As String = ""
    ''' <summary>
    ''' Set only around the Save call in tsbDelete_Click, where it makes Save send a delete instead
    ''' of an add or update.
    ''' </summary>
    Private _boofromDelete As Boolean = False


    ''' <summary>
    ''' Column indexes into qgFTE; they match the order in which BuildGrid adds the columns. The
    ''' left set (0 to 2) holds even slots and the right set (3 to 5) holds odd slots, so slot 7 is
    ''' row 3, right side.
    ''' </summary>
    Private Const _GRD_FROM_1 As Integer = 0
    Private Const _GRD_TO_1 As Integer = 1
    Private Const _GRD_FTE_1 As Integer = 2
    Private Const _GRD_FROM_2 As Integer = 3
    Private Const _GRD_TO_2 As Integer = 4
    Private Const _GRD_FTE_2 As Integer = 5

    ''' <summary>
    ''' Tracks unsaved edits and mirrors them as "*" in the status strip; any exception while
    ''' updating the panel is swallowed so setting the flag never fails.
    ''' </summary>
    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal value As Boolean)
            Try
                ' A read-only form can never become dirty, so closing or navigating from it never
                ' prompts.
                If Me.Mode = DATA_FORM_MODE.eModeReadOnly Then
                    value = False
                End If
                Me._Dirty = value
                ' Before SetUpStatusStrips runs there is no manager, so only the field changes.
                If Not _SSManager Is Nothing Then
                    If Not _SSManager.UpperStatusStrip.Items.Item("DirtyPanel") Is Nothing Then
                        If Me._Dirty Then
                            Me._SSManager.UpperStatusStrip.Items.Item("DirtyPanel").Text = "*"
                        Else
                            Me._SSManager.UpperStatusStrip.Items.Item("DirtyPanel").Text = ""
                        End If
                    End If
                End If
            Catch ex As Exception
            End Try
        End Set
    End Property
    ''' <summary>
    ''' Used as the caption of every abandon-changes message box and passed to the form caption
    ''' setup; the MasterFile setter fills it.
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
        Set(ByVal value As Boolean)
            _ModeAddNoPreload = value
        End Set
    End Property
    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(ByVal value As Integer)
            _InitialRow = value
        End Set
    End Property
#End Region
#Region "Form Events"
    ''' <summary>
    ''' Prompts only when there are unsaved edits in add or update mode; answering No cancels the
    ''' close.
    ''' </summary>
    Private Sub frmAFMF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.Dirty Then
            If Me.Mode = DATA_FORM_MODE.eModeAdd OrElse Me.Mode = DATA_FORM_MODE.eModeUpdate Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.NewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, Me._MyTitle) = MsgBoxResult.No Then
                        e.Cancel = True
                    End If
                End If
            End If
        End If
        ' Runs even when the close was cancelled, so the layout is saved on every close attempt.
        SaveSettings()
    End Sub

    ''' <summary>
    ''' Order matters: BuildDT must create _FTEDates' columns before BuildGrid binds them by name,
    ''' and the status strip must exist before Setdata resets Dirty. EnableDisableFields runs last
    ''' so it sees the final mode and the main form's row position.
    ''' </summary>
    Private Sub frmAFMF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BuildDT()
        BuildGrid()
        LoadSettings()
        SetUpStatusStrips()
        SetupIcons()
        ' In add mode without the flag, the current record is still fetched; Setdata then fills
        ' its ranges but leaves txtCode alone, so the user types a new code over copied ranges.
        If Me.Mode = DATA_FORM_MODE.eModeAdd AndAlso Me.ModeAddNoPreload Then
            LoadBlankGrid()
        Else
            GetComplicatedMasterFileRecord()
        End If
        EnableDisableFields()
    End Sub

#End Region
#Region "Functions/Subs"


    ''' <summary>
    ''' Builds six money-text-box columns, four decimals and no negatives. The index constants
    ''' assume this exact add order. Always returns an empty string.
    ''' </summary>
    Private Function BuildGrid() As String
        With Me.qgFTE
            .Columns.Clear()

            .AutoGenerateColumns = False

            .GlobalMoneyTextBox.DisplayZeroWhenEmpty = False
            .GlobalMoneyTextBox.DisplayDollarSign = True
            .GlobalMoneyTextBox.DisplayCommas = True
            .GlobalMoneyTextBox.MoneyPrecision = 4
            .GlobalMoneyTextBox.GridReturnUnformatted = False
            .GlobalMoneyTextBox.UnformattedLength = 15
            .GlobalMoneyTextBox.AllowNegativeNumbers = False

            ' Each Add appends, so this column lands at index 0 (_GRD_FROM_1); the following adds
            ' take indexes 1 to 5 in turn.
            .Columns.Add(New TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_FROM_1).Name = "From1"
            .Columns(_GRD_FROM_1).HeaderText = "From"
            .Columns(_GRD_FROM_1).Visible = True
            .Columns(_GRD_FROM_1).Resizable = DataGridViewTriState.False
            .Columns(_GRD_FROM_1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns.Add(New TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_TO_1).Name = "To1"
            .Columns(_GRD_TO_1).HeaderText = "To"
            .Columns(_GRD_TO_1).Visible = True
            .Columns(_GRD_TO_1).Resizable = DataGridViewTriState.False
            .Columns(_GRD_TO_1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns.Add(New TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_FTE_1).Name = "FTE1"
            .Columns(_GRD_FTE_1).HeaderText = "FTE"
            .Columns(_GRD_FTE_1).Visible = True
            .Columns(_GRD_FTE_1).Resizable = DataGridViewTriState.False
            .Columns(_GRD_FTE_1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns.Add(New TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_FROM_2).Name = "From2"
            .Columns(_GRD_FROM_2).HeaderText = "From"
            .Columns(_GRD_FROM_2).Visible = True
            .Columns(_GRD_FROM_2).Resizable = DataGridViewTriState.False
            .Columns(_GRD_FROM_2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns.Add(New TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_TO_2).Name = "To2"
            .Columns(_GRD_TO_2).HeaderText = "To"
            .Columns(_GRD_TO_2).Visible = True
            .Columns(_GRD_TO_2).Resizable = DataGridViewTriState.False
            .Columns(_GRD_TO_2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns.Add(New TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_FTE_2).Name = "FTE2"
            .Columns(_GRD_FTE_2).HeaderText = "FTE"
            .Columns(_GRD_FTE_2).Visible = True
            .Columns(_GRD_FTE_2).Resizable = DataGridViewTriState.False
            .Columns(_GRD_FTE_2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


            ' AutoGenerateColumns is off, so binding adds no columns of its own; the
            ' DataPropertyName lines below tie each grid column to a _FTEDates column by name.
            .DataSource = _FTEDates


            .Columns.Item("From1").DataPropertyName = "PerFrom1"
            .Columns.Item("To1").DataPropertyName = "PerTo1"
            .Columns.Item("FTE1").DataPropertyName = "FTE1"
            .Columns.Item("From2").DataPropertyName = "PerFrom2"
            .Columns.Item("To2").DataPropertyName = "PerTo2"
            .Columns.Item("FTE2").DataPropertyName = "FTE2"


        End With

        Return ""

    End Function

    ''' <summary>
    ''' Adds ten rows of empty strings, giving the twenty slots Save expects; Verify treats an empty
    ''' cell as a half-row with nothing entered. Requires BuildDT to have run first.
    ''' </summary>
    Private Sub LoadBlankGrid()
        Dim x As Integer
        Dim drNew As DataRow
        For x = 0 To 9
            drNew = _FTEDates.NewRow
            drNew.Item("PerFrom1") = ""
            drNew.Item("PerTo1") = ""
            drNew.Item("FTE1") = ""
            drNew.Item("PerFrom2") = ""
            drNew.Item("PerTo2") = ""
            drNew.Item("FTE2") = ""
            _FTEDates.Rows.Add(drNew)
        Next
    End Sub
    ''' <summary>
    ''' Columns added by name only are string columns, so every value is stored as text and the
    ''' numeric checks convert with CDbl. A second call would add duplicate column names, so this
    ''' must run once per form.
    ''' </summary>
    Private Function BuildDT() As String
        With Me._FTEDates
            .Columns.Add("PerFrom1")
            .Columns.Add("PerTo1")
            .Columns.Add("FTE1")
            .Columns.Add("PerFrom2")
            .Columns.Add("PerTo2")
            .Columns.Add("FTE2")
        End With

        ' Work table for Verify, one row per range; because its columns are also strings, the
        ' later sort on PerFrom compares text.
        With Me._HoldFTEDates
            .Columns.Add("PerFrom")
            .Columns.Add("PerTo")
            .Columns.Add("FTE")

        End With

        Return ""

    End Function

#End Region
#Region " Toolstrip codes "
    ''' <summary>
    ''' A wait cursor doubles as a busy flag: a click that arrives while another action is running
    ''' exits at once. The status line is cleared first so only this save's outcome shows.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click, mnuSave.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Me.Mode <> DATA_FORM_MODE.eModeReadOnly Then
                Me._IComplicatedMasterFile_DisplayMessage("")
                _IComplicatedMasterFile_Save()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Close raises FormClosing, which may prompt and cancel.
    ''' </summary>
    Private Sub tsbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExit.Click, mnuExit.Click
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
    ''' ClearScreen only touches the form's direct child text boxes, combos and check boxes; Clear
    ''' is disabled in update and read-only modes.
    ''' </summary>
    Private Sub tsbClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClear.Click, mnuClear.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ClearScreen()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Reuses Save with the delete flag set, so Verify must pass on the current grid before a
    ''' delete is sent. Save catches its own errors, so the flag is reset afterwards.
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuDelete.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor

            _boofromDelete = True
            _IComplicatedMasterFile_Save()
            _boofromDelete = False
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' After the abandon prompt, the main form moves to its first row and returns that row's code.
    ''' A blank result means nothing is loaded. The combo is set while _FormLoading is True so its
    ''' handler does not fetch; the fetch then reads its key from the main form's new current row.
    ''' </summary>
    Private Sub tsbFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFirst.Click, mnuFirst.Click
        Dim lstrCurrentvalue As String
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Me.Mode = DATA_FORM_MODE.eModeAdd OrElse Me.Mode = DATA_FORM_MODE.eModeUpdate Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.NewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, Me._MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            Me._FormLoading = True
            lstrCurrentvalue = EntryPoint._mainForm.GoToFirstRow(1)
            If lstrCurrentvalue.Trim <> "" Then
                Me.cboSiblings.SelectedValue = lstrCurrentvalue
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            Me._FormLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as tsbFirst_Click, moving the main form back one row.
    ''' </summary>
    Private Sub tsbPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrevious.Click, mnuPrevious.Click
        Dim lstrCurrentvalue As String
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Me.Mode = DATA_FORM_MODE.eModeAdd OrElse Me.Mode = DATA_FORM_MODE.eModeUpdate Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.NewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, Me._MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            Me._FormLoading = True
            lstrCurrentvalue = EntryPoint._mainForm.GoToPreviousRow(1)
            If lstrCurrentvalue.Trim <> "" Then
                Me.cboSiblings.SelectedValue = lstrCurrentvalue
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            Me._FormLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as tsbFirst_Click, moving the main form forward one row.
    ''' </summary>
    Private Sub tsbNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNext.Click, mnuNext.Click
        Dim lstrCurrentvalue As String
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Me.Mode = DATA_FORM_MODE.eModeAdd OrElse Me.Mode = DATA_FORM_MODE.eModeUpdate Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.NewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, Me._MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            Me._FormLoading = True
            lstrCurrentvalue = EntryPoint._mainForm.GoToNextRow(1)
            If lstrCurrentvalue.Trim <> "" Then
                Me.cboSiblings.SelectedValue = lstrCurrentvalue
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            Me._FormLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as tsbFirst_Click, moving the main form to its last row.
    ''' </summary>
    Private Sub tsbLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLast.Click, mnuLast.Click
        Dim lstrCurrentvalue As String
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Me.Mode = DATA_FORM_MODE.eModeAdd OrElse Me.Mode = DATA_FORM_MODE.eModeUpdate Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.NewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, Me._MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            Me._FormLoading = True
            lstrCurrentvalue = EntryPoint._mainForm.GoToLastRow(1)
            If lstrCurrentvalue.Trim <> "" Then
                Me.cboSiblings.SelectedValue = lstrCurrentvalue
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            Me._FormLoading = False
        End Try
    End Sub
    Private Sub tsbPrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrintScreen.Click, mnuPrintScreen.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            TELTANORFormPrinter.PrintForm(Me, True, True)
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Runs only for user selections: it returns while _FormLoading is set and always in add mode,
    ''' so picking a sibling cannot replace a record being added. The Finally still restores the
    ''' cursor set just before the add-mode exit.
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSiblings.SelectedIndexChanged
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            If Me._FormLoading Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            If Me.Mode = DATA_FORM_MODE.eModeAdd Then Exit Sub
            If Me.Mode = DATA_FORM_MODE.eModeAdd OrElse Me.Mode = DATA_FORM_MODE.eModeUpdate Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.NewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, Me._MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            ' The main form's current row must move first, because GetComplicatedMasterFileRecord
            ' takes the key from that row's last column.
            EntryPoint._mainForm.GoToRowForCode(Me.cboSiblings.SelectedValue.ToString, 0)
            Me.txtCode.Text = Me.cboSiblings.SelectedValue.ToString

            GetComplicatedMasterFileRecord()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Persists the form's layout; failures are ignored so closing is never blocked.
    ''' </summary>
    Private Sub SaveSettings()
        Try
            SaveCustomSettings.SaveFormSettings(Me, "")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Restores the saved layout; failures are ignored so the form still opens.
    ''' </summary>
    Private Sub LoadSettings()
        Try
            SaveCustomSettings.LoadFormSettings(Me, 890, 700, "")
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "_IComplicatedMasterfile implementation"

    ''' <summary>
    ''' Returns a boxed Boolean. Verify runs first and also rewrites the grid in sorted, packed
    ''' order, so the slots copied below follow ascending From. In add mode an existing code is
    ''' rejected before anything is sent.
    ''' </summary>
    Private Function _IComplicatedMasterFile_Save() As Object Implements _IComplicatedMasterFile.Save
        Dim Enum_MFOption As MFOption
        Try
            ' Save is also reachable through the interface, so read-only is checked here as well
            ' as by the disabled buttons.
            If Me.Mode = DATA_FORM_MODE.eModeReadOnly Then Return False
            Dim lstrVerifyMsg As String = ""
            If _IComplicatedMasterFile_Verify(lstrVerifyMsg) = False Then
                Return False
            End If
            If Me.Mode = DATA_FORM_MODE.eModeAdd Then
                ' The existence check uses a separate fetch keyed by district plus trimmed code.
                ' Mode is not changed after a successful add, so saving again from the same form
                ' reports that the code already exists.
                If DoesRecordExist() Then
                    Me._IComplicatedMasterFile_DisplayMessage(Trim(Me.txtCode.Text) & " already exists")
                    Me.txtCode.Focus()
                    Me.Cursor = Cursors.Default
                    Return False
                End If


                ' A new record starts empty. ReDim to 20 gives indexes 0 to 20, and the loops
                ' below fill 0 to 19.
                _FTETable = Nothing
                With _FTETable
                    ReDim .FteFromPer(20)
                    ReDim .FteToPer(20)
                    ReDim .FteAllowed(20)
                End With

            End If

            Dim grid_index As Integer
            ' Update object with data on the screen
            With _FTETable
                .FteDiNo = TELTANORClass.UserDiNo
                .FteCode = Me.txtCode.Text


                ' Grid row r fills slots 2r and 2r+1. For example, row 4's right half goes to slot
                ' 9, and a half whose From cell is empty is stored as zeros in all three arrays.
                For grid_index = 0 To Me.qgFTE.RowCount - 1
                    If Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_FROM_1).Value IsNot Nothing AndAlso Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_FROM_1).Value.ToString <> "" Then

                        .FteFromPer((grid_index * 2) + 0) = Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_FROM_1).Value.ToString  'PerFrom1
                        ' To and FTE are read without a null check because Verify has already
                        ' required them whenever From is present.
                        .FteToPer((grid_index * 2) + 0) = Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_TO_1).Value.ToString   'PerTo1
                        .FteAllowed((grid_index * 2) + 0) = Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_FTE_1).Value.ToString  'FTE1
                    Else
                        .FteFromPer((grid_index * 2) + 0) = 0
                        .FteToPer((grid_index * 2) + 0) = 0
                        .FteAllowed((grid_index * 2) + 0) = 0

                    End If


                    If Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_FROM_2).Value IsNot Nothing AndAlso Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_FROM_2).Value.ToString <> "" Then

                        .FteFromPer((grid_index * 2) + 1) = Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_FROM_2).Value.ToString  'PerFrom2
                        .FteToPer((grid_index * 2) + 1) = Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_TO_2).Value.ToString  'PerTo2
                        .FteAllowed((grid_index * 2) + 1) = Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_FTE_2).Value.ToString  'FTE2

                    Else
                        .FteFromPer((grid_index * 2) + 1) = 0
                        .FteToPer((grid_index * 2) + 1) = 0
                        .FteAllowed((grid_index * 2) + 1) = 0


                    End If


                Next

                ' Zeroes any slots beyond the grid's rows. With ten rows the loop starts at 20 and
                ' does nothing; with seven rows it clears slots 14 to 19.
                For grid_index = Me.qgFTE.RowCount * 2 To 19 Step 1

                    .FteFromPer(grid_index) = 0
                    .FteToPer(grid_index) = 0
                    .FteAllowed(grid_index) = 0

                Next

                If Me.Mode = DATA_FORM_MODE.eModeAdd Then
                    Enum_MFOption = MFOption.MF_OPTION_ADD
                Else
                    Enum_MFOption = MFOption.MF_OPTION_UPDATE
                End If

                ' The delete flag overrides the mode, so a delete from update mode sends
                ' MF_OPTION_DELETE.
                If _boofromDelete = True Then
                    Enum_MFOption = MFOption.MF_OPTION_DELETE
                End If


                ' Builds the save envelope. SecurityID is right-padded to 4 characters and
                ' district and year are left-padded with zeros to 2, so district "5" becomes "05".
                ' MFKey is the padded district plus the trimmed code, the same form that
                ' DoesRecordExist and the fetch fallback use.
                Dim lObj As New ComplexMasterFileData
                With lObj
                    .mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, CChar(" "))
                    .mstrDistrict = TELTANORClass.UserDiNo.PadLeft(2, CChar("0"))
                    .mstrFY = TELTANORClass.UserYear.PadLeft(2, CChar("0"))
                    .code = Trim(Me.txtCode.Text)
                    .MFKey = .mstrDistrict & Trim(Me.txtCode.Text)
                    ' Serialised for the socket proxy's server data type, the same type FromString
                    ' is given when the record is read back.
                    .mstrRecordToSave = _FTETable.AsString(EntryPoint._MySocketProxy.ServerDataType)
                End With

                If lObj.SaveRecord(Enum_MFOption, MasterFile, Me) = False Then
                    Me.Cursor = Cursors.Default
                    Return False
                End If

                ' Add is checked before the delete flag; delete is disabled in add mode, so the
                ' two do not meet.
                If Me.Mode = DATA_FORM_MODE.eModeAdd Then
                    Me._IComplicatedMasterFile_DisplayMessage("Add complete.")
                ElseIf _boofromDelete = True Then
                    Me._IComplicatedMasterFile_DisplayMessage("Delete complete.")
                Else
                    Me._IComplicatedMasterFile_DisplayMessage("Update complete.")
                End If
                ' Clears the "*" marker so closing or navigating afterwards does not prompt.
                Me.Dirty = False
                Me.Cursor = Cursors.Default
                Return True
            End With
        Catch ex As Exception
            Me._IComplicatedMasterFile_DisplayMessage("The record was not saved.")
            Me.Cursor = Cursors.Default
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Validates the grid and, on success, rewrites it in sorted, packed form. The msg argument is
    ''' left unchanged; failures show only on the status line. Any message already shown stays when
    ''' the outer Catch returns False.
    ''' </summary>
    Private Function _IComplicatedMasterFile_Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify

        ' Runs the Validating handlers of child controls before any value is read.
        Me.ValidateChildren()

        Try

            ' Only an empty string fails; a code made of spaces passes here.
            If Me.txtCode.Text.Length = 0 Then
                Me._IComplicatedMasterFile_DisplayMessage("Code is required")
                Me.txtCode.Focus()
                Return False
            End If


            Dim grid_index As Integer
            ' Check form for bad info
            ' Entered row should have the From and To value entered
            Dim drNew As DataRow

            With Me.qgFTE
                ' A non-numeric cell makes CDbl throw, and a cell whose Value is Nothing makes
                ' ToString throw; both end here and show "Unable to verify entry" with the
                ' exception text.
                Try

                    ' Emptied each run so ranges from an earlier failed attempt are not counted
                    ' again.
                    _HoldFTEDates.Rows.Clear()

                    For grid_index = 0 To .RowCount - 1

                        ' For each half-row with a From value, From, To and FTE must each be at
                        ' most 1 and To and FTE must be present. For example, From 0.5000 with an
                        ' empty To fails with "To value is required". A fully empty half is
                        ' skipped and not collected.
                        If Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_FROM_1).Value.ToString <> "" Then
                            If CDbl(Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_FROM_1).Value.ToString) > 1 Then
                                Me._IComplicatedMasterFile_DisplayMessage("From value may not be greater than 1.0000.")
                                Return False
                            End If

                            If Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_TO_1).Value.ToString = "" Then
                                Me._IComplicatedMasterFile_DisplayMessage("To value is required if From value is entered.")
                                Return False
                            End If
                            If CDbl(Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_TO_1).Value.ToString) > 1 Then
                                Me._IComplicatedMasterFile_DisplayMessage("To value may not be greater than 1.0000.")
                                Return False
                            End If

                            If Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_FTE_1).Value.ToString = "" Then
                                Me._IComplicatedMasterFile_DisplayMessage("FTE value is required if From value is entered.")
                                Return False
                            End If
                            If CDbl(Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_FTE_1).Value.ToString) > 1 Then
                                Me._IComplicatedMasterFile_DisplayMessage("FTE value may not be greater than 1.0000.")
                                Return False
                            End If


                            ' build new row to add.
                            drNew = _HoldFTEDates.NewRow
                            drNew("PerFrom") = Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_FROM_1).Value.ToString
                            drNew("PerTo") = Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_TO_1).Value.ToString
                            drNew("FTE") = Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_FTE_1).Value.ToString
                            _HoldFTEDates.Rows.Add(drNew)

                        Else
                            ' A half with To or FTE but no From is rejected rather than silently
                            ' dropped.
                            If Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_TO_1).Value.ToString <> "" OrElse Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_FTE_1).Value.ToString <> "" Then
                                Me._IComplicatedMasterFile_DisplayMessage("From value is required if To or FTE value is entered.")
                                Return False
                            End If

                        End If

                        ' Same rules for the right half of the row.
                        If Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_FROM_2).Value.ToString <> "" Then
                            If CDbl(Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_FROM_2).Value.ToString) > 1 Then
                                Me._IComplicatedMasterFile_DisplayMessage("From value may not be greater than 1.0000.")
                                Return False
                            End If

                            If Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_TO_2).Value.ToString = "" Then
                                Me._IComplicatedMasterFile_DisplayMessage("To value is required if From value is entered.")
                                Return False
                            End If
                            If CDbl(Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_TO_2).Value.ToString) > 1 Then
                                Me._IComplicatedMasterFile_DisplayMessage("To value may not be greater than 1.0000.")
                                Return False
                            End If

                            If Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_FTE_2).Value.ToString = "" Then
                                Me._IComplicatedMasterFile_DisplayMessage("FTE value is required if From value is entered.")
                                Return False
                            End If
                            If CDbl(Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_FTE_2).Value.ToString) > 1 Then
                                Me._IComplicatedMasterFile_DisplayMessage("FTE value may not be greater than 1.0000.")
                                Return False
                            End If

                            ' build new row to add.
                            drNew = _HoldFTEDates.NewRow
                            drNew("PerFrom") = Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_FROM_2).Value.ToString
                            drNew("PerTo") = Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_TO_2).Value.ToString
                            drNew("FTE") = Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_FTE_2).Value.ToString
                            _HoldFTEDates.Rows.Add(drNew)

                        Else
                            If Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_TO_2).Value.ToString <> "" OrElse Me.qgFTE.Rows(grid_index).Cells.Item(_GRD_FTE_2).Value.ToString <> "" Then
                                Me._IComplicatedMasterFile_DisplayMessage("From value is required if To or FTE value is entered.")
                                Return False
                            End If

                        End If


                    Next

                    ' An all-empty grid is rejected, so a saved record always carries at least one
                    ' range.
                    If _HoldFTEDates.Rows.Count = 0 Then
                        Me._IComplicatedMasterFile_DisplayMessage("At least one range must be entered.")
                        Return False
                    End If

                    ' sort the work table by PerFrom ascending
                    ' check if range overlaps
                    Dim dv As New DataView(_HoldFTEDates)
                    ' PerFrom is a string column, so the sort is textual. It agrees with numeric
                    ' order for the fixed-width four-decimal text the grid holds, for example
                    ' "0.2500" before "0.7500" before "1.0000".
                    dv.Sort = "PerFrom asc"
                    ' ToTable produces a new table in sorted order; the field now points at it, so
                    ' the overlap check and the grid rewrite both read sorted rows.
                    _HoldFTEDates = dv.ToTable
                    _HoldFTEDates.AcceptChanges()
                    ' Each range's From must be strictly greater than the previous range's To. The
                    ' starting value of -1 lets a first From of 0 pass. For example, 0.0000-0.5000
                    ' followed by 0.5000-1.0000 is rejected, while a second From of 0.5001 passes.
                    Dim dbl_last_row_starting_value As Double = -1

                    For Each drNew In _HoldFTEDates.Rows
                        If dbl_last_row_starting_value >= CDbl(drNew("PerFrom").ToString) Then
                            Me._IComplicatedMasterFile_DisplayMessage("Overlapping values found.")
                            Return False
                        Else
                            dbl_last_row_starting_value = CDbl(drNew("PerFrom").ToString)
                            ' This overwrites the From just stored, so the value carried to the
                            ' next row is this range's To.
                            dbl_last_row_starting_value = CDbl(drNew("PerTo").ToString)
                        End If
                    Next

                Catch ex As Exception
                    Me._IComplicatedMasterFile_DisplayMessage("Unable to verify entry: " & ex.Message)
                    Return False
                End Try

            End With
            ' Keep track of index since one grid row contains 2 level sets
            ' Blank out the remaining levels
            Dim int_index As Integer = 0
            ' Range k in sorted order is written to row k \ 2, left half when k is even. For
            ' example, three ranges fill row 0's two halves and row 1's left half, closing any
            ' gaps the user left. Values are reformatted to four decimals.
            Dim int_index_table As Integer = 0

            For Each drNew In _HoldFTEDates.Rows


                If (int_index Mod 2) = 0 Then

                    Me.qgFTE.Rows(int_index_table).Cells.Item(_GRD_FROM_1).Value = CDbl(drNew("PerFrom")).ToString("f4") 'PerFrom1
                    Me.qgFTE.Rows(int_index_table).Cells.Item(_GRD_TO_1).Value = CDbl(drNew("PerTo")).ToString("f4") 'PerTo1
                    Me.qgFTE.Rows(int_index_table).Cells.Item(_GRD_FTE_1).Value = CDbl(drNew("FTE")).ToString("f4") 'FTE1

                Else
                    Me.qgFTE.Rows(int_index_table).Cells.Item(_GRD_FROM_2).Value = CDbl(drNew("PerFrom")).ToString("f4") 'PerFrom2
                    Me.qgFTE.Rows(int_index_table).Cells.Item(_GRD_TO_2).Value = CDbl(drNew("PerTo")).ToString("f4") 'PerTo2
                    Me.qgFTE.Rows(int_index_table).Cells.Item(_GRD_FTE_2).Value = CDbl(drNew("FTE")).ToString("f4") 'FTE2

                    int_index_table += 1
                End If

                int_index += 1
            Next

            ' Blanks the rest of the twenty slots, continuing from the next free half; with three
            ' ranges it clears row 1's right half and rows 2 to 9. This needs at least ten grid
            ' rows: a missing row throws, and the outer Catch returns False with no message.
            For int_index = int_index To 19

                If (int_index Mod 2) = 0 Then

                    Me.qgFTE.Rows(int_index_table).Cells.Item(_GRD_FROM_1).Value = "" 'PerFrom1
                    Me.qgFTE.Rows(int_index_table).Cells.Item(_GRD_TO_1).Value = "" 'PerTo1
                    Me.qgFTE.Rows(int_index_table).Cells.Item(_GRD_FTE_1).Value = "" 'FTE1

                Else
                    Me.qgFTE.Rows(int_index_table).Cells.Item(_GRD_FROM_2).Value = "" 'PerFrom2
                    Me.qgFTE.Rows(int_index_table).Cells.Item(_GRD_TO_2).Value = "" 'PerTo2
                    Me.qgFTE.Rows(int_index_table).Cells.Item(_GRD_FTE_2).Value = "" 'FTE2

                    int_index_table += 1
                End If

            Next

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Only direct children of the form are visited, and the grid is not among the handled types,
    ''' so its ranges are kept. txtFY keeps its value.
    ''' </summary>
    Private Sub ClearScreen()
        Try
            Dim objControl As Control
            For Each objControl In Me.Controls

                Select Case TypeName(objControl)
                    Case "TELTANORTextBox"
                        If objControl.Name = "txtFY" Then
                            'Do nothing
                        Else
                            objControl.Text = ""
                        End If
                    Case "TELTANORComboBox"
                        Dim cbo As TELTANORComboBox = CType(objControl, TELTANORComboBox)
                        ' clear the current value of the combo by first setting the 
                        ' seleced value to an empty string then to zero
                        ' do not convert to integer on this code
                        Try
                            ' Bound combos may reject a value or leave SelectedValue as Nothing,
                            ' so "", then " ", then "0" are tried in turn, each failure ignored,
                            ' until one of them selects an item.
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
                        Dim chk As TELTANORCheckBox = CType(objControl, TELTANORCheckBox)
                        chk.Checked = False
                End Select
            Next
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Add mode disables Delete and navigation and enables Clear and the code box. Update mode
    ''' locks the code and enables navigation by the main form's position. Read-only also disables
    ''' Save, Delete, Clear and every control except the tool and menu strips. Items a branch does
    ''' not set keep their earlier state, and nothing here re-enables controls disabled in
    ''' read-only.
    ''' </summary>
    Private Sub EnableDisableFields()
        Try
            Dim ctl As Control
            Select Case Me.Mode
                Case DATA_FORM_MODE.eModeAdd
                    tslAudit.Visible = False
                    Me.mnuDelete.Enabled = False
                    Me.tsbDelete.Enabled = False
                    Me.mnuFirst.Enabled = False
                    Me.tsbFirst.Enabled = False
                    Me.mnuPrevious.Enabled = False
                    Me.tsbPrevious.Enabled = False
                    Me.mnuNext.Enabled = False
                    Me.tsbNext.Enabled = False
                    Me.mnuLast.Enabled = False
                    Me.tsbLast.Enabled = False
                    Me.mnuClear.Enabled = True
                    Me.tsbClear.Enabled = True
                    Me.txtCode.Enabled = True
                Case DATA_FORM_MODE.eModeUpdate
                    Me.mnuClear.Enabled = False
                    Me.tsbClear.Enabled = False
                    ' First and Previous follow OnFirstRow, and Next and Last follow OnLastRow, so
                    ' the buttons match the main grid after each fetch.
                    Me.mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    Me.tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    Me.mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    Me.tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    Me.mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    Me.tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    Me.mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow
                    Me.tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow
                    Me.txtCode.Enabled = False
                Case DATA_FORM_MODE.eModeReadOnly
                    Me.mnuSave.Enabled = False
                    Me.tsbSave.Enabled = False
                    Me.mnuDelete.Enabled = False
                    Me.tsbDelete.Enabled = False
                    Me.mnuClear.Enabled = False
                    Me.tsbClear.Enabled = False
                    Me.mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    Me.tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    Me.mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    Me.tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    Me.mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    Me.tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    Me.mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow
                    Me.tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow
                    ' Disabling a container control also disables the controls inside it.
                    For Each ctl In Me.Controls
                        If Not TypeOf ctl Is ToolStrip AndAlso Not TypeOf ctl Is MenuStrip Then
                            ctl.Enabled = False
                        End If
                    Next
            End Select

        Catch ex As Exception

        End Try

    End Sub
    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        Try
            Me._SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception

        End Try


        If datamode = DATA_FORM_MODE.eModeReadOnly Then
            Me.Dirty = False


        End If

    End Sub
    ''' <summary>
    ''' Must run before anything sets Dirty, or the "*" marker has no panel to show in. The caption
    ''' combines the title with the user's district number and name.
    ''' </summary>
    Private Sub SetUpStatusStrips()
        Me._SSManager = New TELTANORStatusStripManager(Me)
        Me._SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, TELTANORStatusStripMode.AutoAll, Me.Mode)
        Me.ssStatus.BringToFront()
        CoreRoutines.SetupFormCaption(Me, Me._MyTitle, TELTANORClass.UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")
    End Sub
    ''' <summary>
    ''' Each menu item and its toolbar twin get the same icon; the tooltips list the keyboard
    ''' shortcuts.
    ''' </summary>
    Private Sub SetupIcons()
        'Set icon
        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")
        'Menu Icons
        'File
        Me.mnuSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        Me.tsbSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        Me.tsbSave.ToolTipText = "Save - [F9]"
        Me.mnuExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        Me.tsbExit.ToolTipText = "Close/Cancel - [F12]"
        Me.tsbExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        'Options
        Me.mnuClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        Me.tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        Me.tsbClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        Me.mnuDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        Me.tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        Me.tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        Me.mnuFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap
        Me.tsbFirst.ToolTipText = "First - [Shift + F5]"
        Me.tsbFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap
        Me.mnuNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap
        Me.tsbNext.ToolTipText = "Next - [F5]"
        Me.tsbNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap
        Me.mnuPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        Me.tsbPrevious.ToolTipText = "Previous - [F6]"
        Me.tsbPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        Me.mnuLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap
        Me.tsbLast.ToolTipText = "Last - [Shift + F6]"
        Me.tsbLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap
        Me.mnuPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        Me.tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        Me.tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
    End Sub

    ''' <summary>
    ''' Builds "ID-date-time". The ID is trimmed and the time integer is zero-padded to eight digits
    ''' before formatting, so 93015 becomes "00093015". If any step throws, the result is an empty
    ''' string, because it is assigned only when the whole expression succeeds.
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Integer) As String
        Dim strsubstring As String = ""

        Try
            strsubstring = strID.Trim & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & GetTimeFormatted(CStr(strTime).PadLeft(8, CChar("0")))
        Catch
            Return strsubstring
        End Try
        Return strsubstring
    End Function


    ''' <summary>
    ''' Shows a message on the status label; a missing label or an exception is ignored so message
    ''' display never breaks a caller.
    ''' </summary>
    Private Sub _IComplicatedMasterFile_DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            If Me.tslStatus Is Nothing Then Exit Sub
            Me.tslStatus.Text = pstrMessage
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The key comes from the last column of the main form's current row. When that cell is
    ''' Nothing, the key is the zero-padded district plus the trimmed code, the same form Save
    ''' builds. The grid rows are cleared before the call.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Dim strResponse As String
        Dim rc As New RecordCall
        Try
            _FTETable = Nothing
            Try
                _FTEDates.Rows.Clear()
            Catch ex As Exception
            End Try


            With rc
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear

                ' The main grid's last column holds the full master-file key for its current row.
                If IsNothing(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(EntryPoint._mainForm.qgrdMasterFileData.GetTotalColumns - 1, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow)) = False Then
                    .MFKey = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(EntryPoint._mainForm.qgrdMasterFileData.GetTotalColumns - 1, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString
                Else
                    .MFKey = TELTANORClass.UserDiNo.PadLeft(2, CChar("0")) & Trim(Me.txtCode.Text)

                End If
                .MFID = Me._MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            strResponse = CallForMasterfileRecord(rc, MFOption.MF_OPTION_GET, 0, 0)
            ' Get the object from the returned code
            Select Case strResponse
                ' Only "03" yields a table. For any other reply, or one that cannot be read,
                ' FteDiNo stays Nothing, Setdata is skipped, and the grid is left with no rows.
                Case "03" 'MF_RECALL_RECORD_FOUND
                    Try
                        _FTETable = Nothing
                        ' Only the leading GetSize characters of _LastMFRecord are parsed, sized
                        ' for the server data type; anything after them is ignored.
                        _FTETable = _FTETable.FromString(_LastMFRecord.Substring(0, M_FTE_TABLE.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)

                    Catch ex As Exception
                        _IComplicatedMasterFile_DisplayMessage("Unable to read the FTE table: " & ex.Message)
                    End Try
                Case "04" 'MF_RECALL_RECORD_NOT_FOUND
                    _IComplicatedMasterFile_DisplayMessage("Server did not respond")
                Case Else
                    'MF_RECALL_ERROR
                    _IComplicatedMasterFile_DisplayMessage("Server did not respond")
            End Select

            If Not IsNothing(_FTETable.FteDiNo) Then
                Setdata(Nothing)
            End If
        Catch ex As Exception
        End Try
        ' Runs even after a failed fetch, so the navigation buttons always reflect the main form's
        ' current position.
        EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Unlike the fetch, the key always comes from txtCode, never from the main grid. It returns
    ''' True only when the server replies "03" and the reply parses with FteDiNo set. Any other
    ''' reply, a parse error or an exception gives False.
    ''' </summary>
    Public Function DoesRecordExist() As Boolean
        Dim strResponse As String
        Dim rc As New RecordCall

        Try
            Dim lFteTable As M_FTE_TABLE = Nothing

            With rc
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                .MFKey = TELTANORClass.UserDiNo.PadLeft(2, CChar("0")) & Trim(Me.txtCode.Text)
                .MFID = Me._MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With
            strResponse = CallForMasterfileRecord(rc, MFOption.MF_OPTION_GET, True, 0, 0)

            Select Case strResponse
                Case "03" 'MF_RECALL_RECORD_FOUND
                    Try
                        lFteTable = Nothing
                        lFteTable = lFteTable.FromString(_LastMFRecord.Substring(0, M_FTE_TABLE.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                    Catch ex As Exception
                    End Try
            End Select

            If Not IsNothing(lFteTable.FteDiNo) Then
                Return True
            Else
                Return False
            End If

        Catch
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Each entry's first 30 characters, right-trimmed, become both the key and the text of a combo
    ''' item. Every element up to the upper bound is used, so an empty array gives an empty list.
    ''' _FormLoading is held for the whole rebuild so selection changes do not fetch records.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        '***************************************************************************
        'Acquire any sibling child records and load into the siblings combobox
        '***************************************************************************
        Try
            Me._FormLoading = True
            Me._Siblings = New DataTable
            With Me._Siblings
                .Clear()
                .Columns.Add("Key", Type.GetType("System.String"))
                .Columns.Add("Description", Type.GetType("System.String"))

                Dim dTotRcds As Integer = pstrSibs.GetUpperBound(0)
                Dim dCurRcd As Integer
                Dim dRow As DataRow
                Dim arRcd As String
                For dCurRcd = 0 To dTotRcds
                    arRcd = pstrSibs(dCurRcd)
                    dRow = .NewRow
                    dRow.Item("Key") = RTrim(Mid(arRcd, 1, 30))
                    dRow.Item("Description") = RTrim(Mid(arRcd, 1, 30))
                    .Rows.Add(dRow)
                Next
            End With

            With Me.cboSiblings
                .Clear()
                .DataSource = Me._Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    ' Preselects the code in the main grid's current row, first column; if that
                    ' value is missing or not in the list, the exception is ignored and the
                    ' selection is left as binding set it.
                    .SelectedValue = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim
                Catch ex As Exception
                End Try
            End With
        Catch
        Finally
            Me._FormLoading = False
        End Try
    End Sub

    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord

    End Sub


#End Region
#Region " Properties "
    ''' <summary>
    ''' The title becomes the trimmed description followed by the trimmed SecurityID in parentheses,
    ''' for example "Positions (AB)". Set this before Load so the caption uses it.
    ''' </summary>
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return Me._MasterFile
        End Get
        Set(ByVal Value As CMasterfile)
            Me._MasterFile = Value
            If Not Value.SecurityID Is Nothing Then Me.Title = Trim(Value.Description) & " (" & Trim(Value.SecurityID) & ")"
        End Set
    End Property
    ''' <summary>
    ''' A plain setter: changing the mode after load does not update the controls or status strip;
    ''' EnableDisableFields must be called for that.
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
#Region " Methods to be called by children "
    ''' <summary>
    ''' The argument is ignored; rows come from _FTETable and are appended, so the caller must clear
    ''' _FTEDates first. Slot 2i fills row i's left half and slot 2i+1 its right half. A slot shows
    ''' only when its FTE is non-zero, except slot 0, which always shows.
    ''' </summary>
    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Try
            Me._FormLoading = True

            With _FTETable
                If Mode <> DATA_FORM_MODE.eModeAdd Then

                    ' In add mode the code the user is typing is kept.
                    Me.txtCode.Text = .FteCode
                End If

                Dim drnew As DataRow
                Dim intindex As Integer
                ' Add rows with values

                For intindex = 0 To 9
                    drnew = _FTEDates.NewRow

                    ' Visibility depends on FTE alone: a slot with a zero FTE is shown blank, and
                    ' saving blanks turns its From and To into zeros.
                    If CDbl(.FteAllowed((intindex * 2) + 0).ToString) <> 0 OrElse intindex = 0 Then
                        drnew("PerFrom1") = .FteFromPer((intindex * 2) + 0).ToString("f4")
                        drnew("PerTo1") = .FteToPer((intindex * 2) + 0).ToString("f4")
                        drnew("FTE1") = .FteAllowed((intindex * 2) + 0).ToString("f4")

                    Else

                        drnew("PerFrom1") = ""
                        drnew("PerTo1") = ""
                        drnew("FTE1") = ""
                    End If

                    If CDbl(.FteAllowed((intindex * 2) + 1).ToString) <> 0 Then
                        drnew("PerFrom2") = .FteFromPer((intindex * 2) + 1).ToString("f4")
                        drnew("PerTo2") = .FteToPer((intindex * 2) + 1).ToString("f4")
                        drnew("FTE2") = .FteAllowed((intindex * 2) + 1).ToString("f4")

                    Else
                        drnew("PerFrom2") = ""
                        drnew("PerTo2") = ""
                        drnew("FTE2") = ""

                    End If

                    _FTEDates.Rows.Add(drnew)

                Next


                ' Rebinding after the rows are added makes the grid show the refreshed table.
                Me.qgFTE.DataSource = _FTEDates

                ' The audit text is built from the record's ID, date and time fields.
                Me.tslAudit.Text = CreateAuditInfo(.FteAuditId, .FteAuditDate, .FteAuditTime)
            End With

        Catch
        Finally
            ' Setting txtCode above raises TextChanged and marks the form dirty, so this reset
            ' must come last; it runs even if filling failed.
            Me.Dirty = False
            Me._FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Shared so it can be attached and removed by address from the shared timeout notifier; it
    ''' detaches itself and clears the processing flag.
    ''' </summary>
    Friend Shared Sub HandleTimeout(ByVal sender As Object)
        Try
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch
        End Try
        _IsProcessing = False
    End Sub

    ''' <summary>
    ''' Handles both code-box text changes and grid cell edits, so any change, including
    ''' programmatic ones, sets Dirty; Setdata clears it afterwards.
    ''' </summary>
    Private Sub txtCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.TextChanged, qgFTE.CurrentCellDirtyStateChanged
        Me.Dirty = True
    End Sub

    Private Function GetCurrentCode() As String
        Dim strCode As String = ""
        For b As Integer = 1 To 5
            Dim cntrl As String = "txtCode" & b.ToString
            If Me.Controls.ContainsKey(cntrl) Then
                Dim txt As TELTANORTextBox = CType(Me.Controls.Item(cntrl), TELTANORTextBox)
                strCode = strCode & txt.Text.PadRight(4, CChar(" "))
            End If
        Next
        Return strCode
    End Function

#End Region

    Private Sub qgFTE_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles qgFTE.CellEndEdit
        Dim c As Integer = e.RowIndex
        Dim r As Integer = e.ColumnIndex

        ' test inputed value here
        Dim cell1 As DataGridViewCell = Me.qgFTE.Rows(c).Cells(r)

        Try
            ' Non-empty text is parsed and rewritten with four decimals, so ".5" becomes "0.5000";
            ' text CDbl cannot parse is replaced with an empty string.
            Dim strValueinCell As String = CStr(Me.qgFTE.Rows(e.RowIndex).Cells.Item(Me.qgFTE.Columns.Item(e.ColumnIndex).Index).Value)
            If strValueinCell <> vbNullString Then
                If strValueinCell <> "" Then

                    Try
                        Me.qgFTE(e.ColumnIndex, e.RowIndex).Value = CDbl(strValueinCell).ToString("f4")
                    Catch ex As Exception
                        Me.qgFTE.SetCellValue(e.ColumnIndex, e.RowIndex, "")
                    End Try

                Else
                    Me.qgFTE.SetCellValue(e.ColumnIndex, e.RowIndex, "")
                End If
            End If

        Catch
        End Try


        ' clear editing so last changes applied immediately (important for master/detail display)

        Me.qgFTE.EndEdit()

    End Sub

    ''' <summary>
    ''' Sets up each cell editor as it appears: no dollar sign or commas, four decimals, no
    ''' negatives and a cap of 1, matching Verify's upper limit. Eight characters is enough for
    ''' "1.0000".
    ''' </summary>
    Private Sub qgFTE_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles qgFTE.EditingControlShowing

        Dim moneyTextBox As TELTANORMoneyTextBoxEditingControl
        moneyTextBox = TryCast(e.Control, TELTANORMoneyTextBoxEditingControl)

        moneyTextBox.DisplayZeroWhenEmpty = False
        moneyTextBox.DisplayDollarSign = False
        moneyTextBox.DisplayCommas = False
        moneyTextBox.MoneyPrecision = 4
        moneyTextBox.MaxAmount = 1
        moneyTextBox.AllowNegativeNumbers = False
        moneyTextBox.MaxLength = 8

    End Sub


End Class
