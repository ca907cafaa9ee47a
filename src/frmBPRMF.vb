' Maintains the table of projected benefit rates for one district, fiscal year and benefit table.
' The rates are shown as an editable grid and stored on the server as rate records, each holding
' four grid rows. On load the form reads the benefit control record to get reference names and
' fills the table drop-downs. It then fetches the rate record: a found record fills _RateTable and
' switches to update mode, and a missing one gives 64 blank rows and add mode. Setdata rebuilds
' the grid columns and binds them to _RateTable, while the cell events keep amounts in percent or
' dollar form by type. Save and delete both run VerifyData, pack the grid back into records of
' four rows and send them with an add, update or delete option.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.Databases

Partial Public Class frmBPRMF
    Implements _IComplicatedMasterFile
    '***************************************************************************
    'Form to handle BPRMF records
    '***************************************************************************
#Region "Class Variables"

    'Screen processing variables
    Private _MasterFile As CMasterfile
    ''' <summary>
    ''' Created in SetUpStatusStrips during load. Until then the Dirty setter has no status strip to
    ''' write to and returns early after storing the flag.
    ''' </summary>
    Private _SSManager As TELTANORStatusStripManager
    ''' <summary>
    ''' Drives most branches. ModeAdd and ModeUpdate allow saving, and ModeUndefined keeps Dirty
    ''' false and disables the controls. GetComplicatedMasterFileRecord switches it between add and
    ''' update depending on whether the server found a record.
    ''' </summary>
    Private _Mode As DATA_FORM_MODE
    Private _Dirty As Boolean
    Private _MyTitle As String
    ''' <summary>
    ''' Shared by all instances of this form; in this class it is only cleared, when a server reply
    ''' carries no record data.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSocketProxy
    ''' <summary>
    ''' True while Setdata rebuilds and binds the grid, so a table combo change raised during that
    ''' work is ignored. Cleared in Setdata's Finally and by LoadSiblings.
    ''' </summary>
    Private _FormLoading As Boolean = False
    Private _ModeAddNoPreload As Boolean = False
    Private _InitialRow As Integer
    ''' <summary>
    ''' Working rate record. GetComplicatedMasterFileRecord parses each server chunk into it, and
    ''' SaveData rebuilds it for each group of four grid rows.
    ''' </summary>
    Private _RateRecord As PERPAY.RATE
    Private _HoldFY As String = ""
    Private msmfMasterFile As SimpleMasterFileData
    Private _LastVerifyError As String = ""
    Private _Siblings As DataTable
    Private _CurrentFormat As String = ""
    ''' <summary>
    ''' One-shot flag. When it is set, the next SelectedIndexChanged of the table combo clears it
    ''' and does nothing else, so a table change made by code does not reload the grid.
    ''' </summary>
    Private _LoadingDD As Boolean = False
    ''' <summary>
    ''' Grid data source. Every column is a string, so amounts are held already formatted. Each row
    ''' is one benefit slot, and each group of four rows maps to one stored rate record.
    ''' </summary>
    Private _RateTable As New DataTable("_RateTable")
    ''' <summary>
    ''' Reference names from the benefit control record, indexed by reference number.
    ''' GetBenefitCtlData fills it from index 1 with twelve names per control record, so slot 0 is
    ''' never filled and slots 1 to 25 line up with the choices in _RefNum.
    ''' </summary>
    Private _BenCtlData(25) As String
    ''' <summary>
    ''' Value/Description list for the Base Type combo column. BuildDataTables fills it and copies
    ''' its schema into _PType.
    ''' </summary>
    Private _BaseType As New DataTable("_BaseType")

    ''' <summary>
    ''' Projection type list. BuildDataTables replaces this empty table with a clone of _BaseType
    ''' and adds the same choices to it.
    ''' </summary>
    Private _PType As New DataTable("_PType")
    ''' <summary>
    ''' Value/Description list for the Reference combo column: a blank choice plus 1 to 25.
    ''' </summary>
    Private _RefNum As New DataTable("_RefNum")
    ''' <summary>
    ''' Set only around the SaveData call in the delete handler. While it is true, SaveData sends
    ''' the delete option instead of add or update and reports Delete complete.
    ''' </summary>
    Private _boofromDelete As Boolean = False
    ''' <summary>
    ''' True only while the copy button reloads the grid. During that reload
    ''' GetComplicatedMasterFileRecord builds its key from the copy year and copy table and leaves
    ''' Mode alone.
    ''' </summary>
    Private _booCopy As Boolean
    ''' <summary>
    ''' Table code of the rows now shown. When the user refuses to abandon edits, the table combo is
    ''' put back to this value.
    ''' </summary>
    Private _CurrentTable As String = ""
    Private _booLoadNew As Boolean = False

#End Region

#Region "Class Constants"

    'Grid Column Contants
    Private Const _GRD_ROW_NUMBER As Integer = 0
    ''' <summary>
    ''' Column indexes into qgrdBenefitRates. Setdata adds the columns in exactly this order, so
    ''' changing a value here without changing that order points every handler at the wrong column.
    ''' </summary>
    Private Const _GRD_NAME As Integer = 1
    Private Const _GRD_BASE_TYPE As Integer = 2
    Private Const _GRD_BASE_AMOUNT As Integer = 3
    Private Const _GRD_LIMIT_AMOUNT As Integer = 4
    Private Const _GRD_PROJ_TYPE As Integer = 5
    Private Const _GRD_PROJ_AMOUNT As Integer = 6
    Private Const _GRD_REF_NUM As Integer = 7
    Private Const _GRD_REF_NAME As Integer = 8

#End Region

#Region "Class Properties"

    'Dirty flag for class variables
    Public Property Dirty() As Boolean
        Set(ByVal Value As Boolean)
            ' Stores the flag and mirrors it as an asterisk in the DirtyPanel item of the upper
            ' status strip. Any error is swallowed, so setting Dirty never throws.
            Try
                'Check to see if the screen is being set to dirty and the form is not
                'in update mode.  If this is the case, do not set dirty to true.
                If Mode = DATA_FORM_MODE.ModeUndefined Then
                    ' With no mode nothing can be saved, so the form is never marked as changed.
                    ' Cell edits and ClearScreen therefore leave Dirty false in this mode.
                    Value = False
                End If
                _Dirty = Value

                'Check for the existance of a statusstripmanager and
                'existence of the dirty panel in the ssMainStatusStrip
                If _SSManager Is Nothing Then
                    ' Before SetUpStatusStrips runs there is no manager. The flag is still stored;
                    ' only the panel is not updated.
                    Exit Property
                End If


                ' Looking up an item by a key that no item has returns Nothing, so a strip without
                ' DirtyPanel keeps the flag with no display.
                If _SSManager.UpperStatusStrip.Items.Item("DirtyPanel") Is Nothing Then
                    Exit Property
                End If

                'Set the status of the dirty panel
                If _Dirty Then
                    _SSManager.UpperStatusStrip.Items.Item("DirtyPanel").Text = "*"
                Else
                    _SSManager.UpperStatusStrip.Items.Item("DirtyPanel").Text = ""

                End If
            Catch objException As Exception
                'Do nothing, but trap the error

            End Try

        End Set
        Get
            Return _Dirty
        End Get
    End Property

    ''' <summary>
    ''' Set by the MasterFile setter. Used for the form caption and as the title of the
    ''' abandon-changes prompts.
    ''' </summary>
    Public Property Title() As String
        Set(ByVal Value As String)
            _MyTitle = Value
        End Set
        Get
            Return _MyTitle
        End Get
    End Property

    ''' <summary>
    ''' Read only at load: in add mode, when it is false, the table label reads Using Code:.
    ''' </summary>
    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Set(ByVal Value As Boolean)
            _ModeAddNoPreload = Value
        End Set
        Get
            Return _ModeAddNoPreload
        End Get
    End Property
    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Set(ByVal Value As Integer)
            _InitialRow = Value
        End Set
        Get
            Return _InitialRow
        End Get
    End Property

#End Region

#Region "Class Procedures"

    ''' <summary>
    ''' Stores the master file descriptor, whose SecurityID is the record ID for loads and saves.
    ''' When SecurityID is set, the title becomes the trimmed description followed by the ID in
    ''' parentheses; for example, description Rates with ID ABCD gives Rates (ABCD).
    ''' </summary>
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Set(ByVal Value As CMasterfile)
            _MasterFile = Value
            If Not Value.SecurityID Is Nothing Then
                Title = Trim(Value.Description) & " (" & Trim(Value.SecurityID) & ")"
            End If

        End Set
        Get
            Return _MasterFile
        End Get
    End Property

    ''' <summary>
    ''' Plain storage with no side effects. GetComplicatedMasterFileRecord pairs each change with a
    ''' call to the status strip manager to show the new mode.
    ''' </summary>
    Friend Property Mode() As DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Set(ByVal Value As DATA_FORM_MODE)
            _Mode = Value
        End Set
        Get
            Return _Mode
        End Get
    End Property


    ''' <summary>
    ''' Builds only the designer controls. All data setup happens in the Load event, which reads
    ''' Mode and MasterFile, so both must be set before the form is shown.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

#Region "Form Procedures"

#Region "Form Events"

    ''' <summary>
    ''' Asks before closing only when there are unsaved edits in add or update mode, and answering
    ''' No cancels the close. Settings are saved on every attempt, including a cancelled one.
    ''' </summary>
    Private Sub frmBPRMF_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        'Check for unsaved data
        If Dirty Then
            If Mode = DATA_FORM_MODE.ModeAdd OrElse Mode = DATA_FORM_MODE.ModeUpdate Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & _
                    "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        e.Cancel = True
                    End If
                End If
            End If

        End If

        'Save any settings
        SaveSettings()

    End Sub

    ''' <summary>
    ''' The setup steps run in an order the later steps depend on. Status strips come before
    ''' anything sets Dirty or the mode. The benefit database check comes before BuildDataTables,
    ''' which reads _BenefitDBExists, and the data tables exist before the grid binds to them. The
    ''' year is set before the control and rate keys are built, and the table combos are filled
    ''' before the record load reads the selected table. EnableDisableFields runs last so it sees
    ''' the mode chosen by the record load.
    ''' </summary>
    Private Sub frmBPRMF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Load any saved settings
        LoadSettings()

        'Set up the status strips
        SetUpStatusStrips()

        'Add icons to the form
        SetupIcons()

        'Get Benefit Management Running Status
        GlobalServerCalls.CheckForBenefitMgmtDatabase(_MySocketProxy)

        'Attach any useful data to the form
        BuildDataTables()

        ' The benefit name key needs the two-character year before the record load fills it.
        SetFiscalYear()
        ' Needs txtFY already filled, because the control record key is the district number plus
        ' the year.
        GetBenefitCtlData()
        ' Binds the table combos and selects the table from the main form's current row; the
        ' record load below reads that selection for its key.
        LoadHardCodedDropDowns()

        If Mode = DATA_FORM_MODE.ModeAdd Then
            ' In add mode the table combo is set to value 0, replacing the table taken from the
            ' main form's row.
            cmbBenefitTable.SelectedValue = "0"
        End If

        If Mode = DATA_FORM_MODE.ModeAdd AndAlso Not ModeAddNoPreload Then
            lblSiblings.Text = "Using Code:"
        End If

        ' Decides the final mode: a found record switches to update and a missing one to add. In
        ' both cases the grid is built and bound.
        GetComplicatedMasterFileRecord()


        'Disable appropriate fields
        EnableDisableFields()
    End Sub
    ''' <summary>
    ''' Reads the benefit control record (ID BCT, key district plus year) and copies its benefit
    ''' names into _BenCtlData, so reference numbers can be shown as names. Parsing errors are
    ''' swallowed, keeping whatever names were copied so far. The return value is always an empty
    ''' string.
    ''' </summary>
    Private Function GetBenefitCtlData() As String
        Dim strRetVal As String
        Dim rsTempDateCall2 As GlobalServerCalls.RecordCall
        rsTempDateCall2 = New GlobalServerCalls.RecordCall
        With rsTempDateCall2
            .District = TELTANORClass.UserDiNo
            .FY = txtFY.Text
            .MFKey = TELTANORClass.UserDiNo & txtFY.Text

            .MFID = "BCT"
            .RC_AdditionalData = ""

        End With
        ' The reply lands in GlobalServerCalls._LastMFRecord. Only the 03 reply is parsed; every
        ' other reply just reports that the server did not respond.
        strRetVal = GlobalServerCalls.CallForMasterfileRecord(rsTempDateCall2, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)
        Select Case strRetVal
            Case "03"
                Try
                    Dim arrAllData(1) As String ' 0 - MasterFileData, 1 - OrigDBI Data 
                    arrAllData(0) = GlobalServerCalls._LastMFRecord
                    ' An empty reply leaves _BenCtlData blank, so reference names show empty in
                    ' the grid.
                    If arrAllData(LBound(arrAllData)) Is Nothing Then
                        _IsProcessing = False
                        Return ""
                    End If
                    ' SplitRecords cuts the reply into chunks of one control record each, sized
                    ' for the server's data type.
                    Dim pvarData() As String = SplitRecords(arrAllData, PERPAY.BENEFIT_CTL.GetSize(_MySocketProxy.ServerDataType), False)
                    ' Starts at 1 so the array index equals the reference number. Names from the
                    ' first chunk land at 1 to 12, the second chunk at 13 to 24, and the first
                    ' name of a third chunk at 25.
                    Dim benCtlIndex As Integer = 1
                    For Each objString In pvarData

                        Dim myBENTBL As PERPAY.BENEFIT_CTL = Nothing
                        myBENTBL = myBENTBL.FromString(objString, _MySocketProxy.ServerDataType)
                        ' Twelve names per control record. A name past index 25 raises an
                        ' exception that ends the copy and is caught below.
                        For x As Integer = 0 To 11
                            _BenCtlData(benCtlIndex) = myBENTBL.Bcname(x)
                            benCtlIndex = benCtlIndex + 1
                        Next
                    Next
                Catch ex As Exception
                End Try
            Case "04"
                DisplayMessage("Server did not respond")
            Case Else
                DisplayMessage("Server did not respond")
        End Select
        Return ""
    End Function
    ''' <summary>
    ''' The wait cursor doubles as a re-entry guard: a second click while a save is running returns
    ''' at once. Finally restores the default cursor even when the mode check exits early.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click, mnuSave.Click
        If Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If

        Try
            'Set the mousepointer to an hourglass
            Cursor = Cursors.WaitCursor

            ' A form with no mode has nothing to save.
            If Mode = DATA_FORM_MODE.ModeUndefined Then
                Exit Sub
            End If

            ' Clears the previous status text so only this save's message shows.
            DisplayMessage("")
            SaveData()

        Catch ex As Exception

        Finally
            'Set the mousepointer to default
            Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Closing raises FormClosing, which may ask about unsaved changes and cancel.
    ''' </summary>
    Private Sub tsbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click, tsbExit.Click
        If Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If

        Try
            'Set the mousepointer to an hourglass
            Cursor = Cursors.WaitCursor

            Me.Close()

        Catch ex As Exception

        Finally
            'Set the mousepointer to default
            Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Blanks the grid only; nothing reaches the server until Save.
    ''' </summary>
    Private Sub tsbClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClear.Click, mnuClear.Click
        If Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If

        Try
            'Set the mousepointer to an hourglass
            Cursor = Cursors.WaitCursor

            ClearScreen()

        Catch ex As Exception

        Finally
            'Set the mousepointer to default
            Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Confirms, then deletes the stored rates by running SaveData with the delete option. The
    ''' scope is the year, plus the current table when the district uses tables. No is the default
    ''' button, so pressing Enter cancels.
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click, tsbDelete.Click
        If Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If

        Try
            ' A blank benefit table buffer for the district means records are keyed by district
            ' and year only, so the warning names just the year; otherwise it names the table too.
            ' SaveData uses the same test to decide whether the key includes the table.
            If Trim(UserSecurityManager.USERSEC_BENTBL.Buffer(TELTANORClass.UserDiNo.PadLeft(2, "0"c))) = "" Then
                If MessageBox.Show("WARNING:  This will permanently delete the Benefit Projected Rates for Year " & txtFY.Text & vbCrLf & vbCrLf & _
                                                    "NOTE: Clicking Yes will permanently delete all data on the screen.  If you wish to remove an individual row, please press No, select the row and choose the Clear Row option." & vbCrLf & vbCrLf & _
                                                   "Are you sure you wish to delete the entire Benefit Projected Rate table?", _
                                          "Benefit Projected Rates", System.Windows.Forms.MessageBoxButtons.YesNo, _
                                        System.Windows.Forms.MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) _
                                        = System.Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            Else
                If MessageBox.Show("WARNING:  This will permanently delete the Benefit Projected Rates for Year " & txtFY.Text & " and table " & cmbBenefitTable.Text & vbCrLf & vbCrLf & _
                                                   "NOTE: Clicking Yes will permanently delete all data on the screen." & "  If you wish to remove an individual row, please press No, select" & _
                                                   " the row and choose the Clear Row option." & vbCrLf & vbCrLf & "Are you sure you wish to delete the" & _
                                                   " entire Benefit Projected Rate table?", _
                                         "Benefit Projected Rates", System.Windows.Forms.MessageBoxButtons.YesNo, _
                                       System.Windows.Forms.MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) _
                                       = System.Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If
            'Set the mousepointer to an hourglass
            Cursor = Cursors.WaitCursor

            'delete all records for this file
            _boofromDelete = True
            ' SaveData still runs VerifyData and rebuilds the records from the grid before sending
            ' the delete, so a grid that fails verification also blocks the delete.
            SaveData()
            ' Reset right after, so a later Save is not sent as a delete. SaveData returns False
            ' rather than throwing, so this line is reached on failure too.
            _boofromDelete = False


        Catch ex As Exception

        Finally
            'Set the mousepointer to default
            Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Prints the visible form through the shared form printer.
    ''' </summary>
    Private Sub tsbPrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintScreen.Click, tsbPrintScreen.Click
        If Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If

        Try
            'Set the mousepointer to an hourglass
            Cursor = Cursors.WaitCursor

            'Print the screen
            TELTANORFormPrinter.PrintForm(Me, True, True)

        Catch ex As Exception

        Finally
            'Set the mousepointer to default
            Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Switching the benefit table reloads the grid for the new table after offering to keep
    ''' unsaved changes. The guards run in order: the one-shot _LoadingDD skip, the wait-cursor
    ''' re-entry guard, then the _FormLoading guard.
    ''' </summary>
    Private Sub cmbBenefitTable_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBenefitTable.SelectedIndexChanged


        ' Clearing the flag here means only the single change event caused by code is skipped.
        If _LoadingDD Then
            _LoadingDD = False
            Exit Sub
        End If
        If Cursor = Cursors.WaitCursor Then
            Exit Sub
        End If

        Try

            If _FormLoading Then
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor

            ' If the user refuses to abandon changes, the previous table is put back. Setting
            ' _LoadingDD first turns the change event that follows into a no-op instead of a
            ' second prompt.
            If Mode = DATA_FORM_MODE.ModeAdd OrElse Mode = DATA_FORM_MODE.ModeUpdate Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & _
                    "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then

                        _LoadingDD = True
                        cmbBenefitTable.SelectedValue = _CurrentTable
                        Exit Sub
                    End If
                End If

            End If

            ' Moves the main form's grid to the row for the chosen table before loading it.
            _mainForm.GoToRowForCode(cmbBenefitTable.SelectedValue.ToString, 1)

            ' Suppresses server message boxes for the reload.
            GlobalServerCalls._DoNotShowMessageBox = True
            _booLoadNew = True

            GetComplicatedMasterFileRecord()


        Catch ex As Exception

        Finally
            'Set the mousepointer to default
            Cursor = Cursors.Default

        End Try
    End Sub

#End Region

#Region "Form Routines"

    ''' <summary>
    ''' Settings errors are swallowed, so a failure never blocks closing.
    ''' </summary>
    Private Sub SaveSettings()
        Try
            'Save the form settings
            SaveCustomSettings.SaveFormSettings(Me, "")

        Catch objException As Exception
            'Trap the error
        End Try
    End Sub

    ''' <summary>
    ''' Settings errors are swallowed, so a failure never blocks opening the form.
    ''' </summary>
    Private Sub LoadSettings()
        Try
            'Load and apply prior form settings
            SaveCustomSettings.LoadFormSettings(Me, 890, 700, "")

        Catch objException As Exception
            'Trap the error
        End Try

    End Sub

    ''' <summary>
    ''' Creates the schema of _RateTable and fills the three lookup tables for the grid's combo
    ''' columns. Columns are added without checking for existing ones, so this must run once per
    ''' form instance; a second call would add duplicate column names and fail. Always returns an
    ''' empty string.
    ''' </summary>
    Private Function BuildDataTables() As String

        With _RateTable
            .Clear()
            .Columns.Add("RowNumber", Type.GetType("System.String"))
            .Columns.Add("BenName", Type.GetType("System.String"))
            .Columns.Add("BaseType", Type.GetType("System.String"))
            .Columns.Add("BaseAmt", Type.GetType("System.String"))
            .Columns.Add("LimitAmt", Type.GetType("System.String"))
            .Columns.Add("PT", Type.GetType("System.String"))
            .Columns.Add("ProjectAmt", Type.GetType("System.String"))
            .Columns.Add("RefNum", Type.GetType("System.String"))
            ' The column is named RefNamw. Setdata's binding and the record load use this exact
            ' spelling, so all three must change together.
            .Columns.Add("RefNamw", Type.GetType("System.String"))

        End With
        Dim rowRate As DataRow
        With _BaseType
            .Clear()
            .Columns.Add("Value")
            .Columns.Add("Description")

            ' Cloning after the columns exist and before any rows gives _PType the same schema
            ' with no rows. Each choice is then added to both tables in turn.
            _PType = .Clone

            rowRate = .NewRow
            ' A blank choice with an empty value matches the empty strings that ClearScreen and
            ' the row clear write into these cells.
            rowRate.Item("Value") = ""
            rowRate.Item("Description") = ""
            .Rows.Add(rowRate)

            rowRate = _PType.NewRow
            rowRate.Item("Value") = ""
            rowRate.Item("Description") = ""

            _PType.Rows.Add(rowRate)

            rowRate = .NewRow
            rowRate.Item("Value") = "P"
            rowRate.Item("Description") = "Percent"
            .Rows.Add(rowRate)

            rowRate = _PType.NewRow
            rowRate.Item("Value") = "P"
            rowRate.Item("Description") = "Percent"
            _PType.Rows.Add(rowRate)

            rowRate = .NewRow
            rowRate.Item("Value") = "D"
            rowRate.Item("Description") = "Dollar (Prorated by FTE)"
            .Rows.Add(rowRate)

            rowRate = _PType.NewRow
            rowRate.Item("Value") = "D"
            rowRate.Item("Description") = "Dollar (Prorated by FTE)"
            _PType.Rows.Add(rowRate)

            rowRate = .NewRow
            rowRate.Item("Value") = "F"
            rowRate.Item("Description") = "Flat Dollar (Not prorated by FTE)"
            .Rows.Add(rowRate)

            rowRate = _PType.NewRow
            rowRate.Item("Value") = "F"
            rowRate.Item("Description") = "Flat Dollar (Not prorated by FTE)"
            _PType.Rows.Add(rowRate)

            rowRate = .NewRow
            rowRate.Item("Value") = "V"
            rowRate.Item("Description") = "Voluntary"
            .Rows.Add(rowRate)

            rowRate = _PType.NewRow
            rowRate.Item("Value") = "V"
            rowRate.Item("Description") = "Voluntary"
            _PType.Rows.Add(rowRate)

            ' Type B is offered only when _BenefitDBExists is set at the time this runs.
            If _BenefitDBExists Then
                rowRate = .NewRow
                rowRate.Item("Value") = "B"
                rowRate.Item("Description") = "Benefit"
                .Rows.Add(rowRate)

                rowRate = _PType.NewRow
                rowRate.Item("Value") = "B"
                rowRate.Item("Description") = "Benefit"
                _PType.Rows.Add(rowRate)

            End If

        End With

        With _RefNum
            .Clear()
            .Columns.Add("Value")
            .Columns.Add("Description")

            rowRate = _RefNum.NewRow
            rowRate.Item("Value") = ""
            rowRate.Item("Description") = ""
            _RefNum.Rows.Add(rowRate)

            ' Values 1 to 25 match the indexes of _BenCtlData, and only the display is zero
            ' padded. For example, value 7 shows as 07 and looks up _BenCtlData(7).
            For X = 1 To 25
                rowRate = _RefNum.NewRow
                rowRate.Item("Value") = X.ToString
                rowRate.Item("Description") = X.ToString.PadLeft(2, "0"c)
                _RefNum.Rows.Add(rowRate)


            Next

        End With

        Return ""
    End Function
    ''' <summary>
    ''' Binds the benefit table combo and the copy-from combo to the district's table lists, and
    ''' hides all table controls when the district has a single table. Setting _LoadingDD before
    ''' binding makes the combo change raised by the binding skip the reload handler. Errors while
    ''' binding or selecting are swallowed.
    ''' </summary>
    Private Function LoadHardCodedDropDowns() As String

        With cmbBenefitTable
            Try
                _LoadingDD = True
                .Clear()
                .ValueMember = "Value"
                .DisplayMember = "Value"
                .DataSource = UserSecurityManager.USERSEC_BENTBL.BenefitTable(TELTANORClass.UserDiNo)

                ' Selects the table from the sixth character of the text in the last column of the
                ' main form's current grid row. The selection is also kept as _CurrentTable for
                ' later reverts.
                .SelectedValue = Mid(_mainForm.qgrdMasterFileData.GetCellValue(_mainForm.qgrdMasterFileData.GetTotalColumns - 1, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString, 6, 1)
                _CurrentTable = .SelectedValue.ToString


            Catch ex As Exception

                'Do not log this.
            End Try
        End With

        ' With one table there is nothing to choose, so the combo and its label are hidden and the
        ' copy button moves left to where the copy label sat.
        If UserSecurityManager.USERSEC_BENTBL.BenefitTable(TELTANORClass.UserDiNo).Rows.Count = 1 Then
            cmbBenefitTable.Visible = False
            lblSiblings.Visible = cmbBenefitTable.Visible
            qbtnCopy.Left = TeltanorLabel1.Left
        End If

        With cmbBenefitTableCopy
            Try
                .Clear()
                .ValueMember = "Value"
                .DisplayMember = "Value"
                .DataSource = UserSecurityManager.USERSEC_BENTBL.BenefitCopyTable(TELTANORClass.UserDiNo)

                ' The copy combo starts empty; GetComplicatedMasterFileRecord then copies from
                ' table 0.
                .SelectedValue = ""
            Catch ex As Exception

                'Do not log this.
            End Try
        End With

        ' The copy combo and its label follow the visibility of the main table combo.
        cmbBenefitTableCopy.Visible = cmbBenefitTable.Visible
        TeltanorLabel1.Visible = cmbBenefitTable.Visible
        Return ""
    End Function
    ''' <summary>
    ''' Verifies the grid, packs it into rate records four rows at a time, and sends them as one
    ''' string with the add, update or delete option. Returns True on success and False for no mode,
    ''' failed verification, a refused save or any exception. Errors never propagate, so callers can
    ''' rely on the return value alone.
    ''' </summary>
    Private Function SaveData() As Object Implements _IComplicatedMasterFile.Save
        Try
            If Mode = DATA_FORM_MODE.ModeUndefined Then
                Return False
            End If

            Dim mctr As GlobalServerCalls.MFOption

            Dim msg As String = ""
            ' VerifyData sets its own status message and cell focus, so the save simply stops
            ' here.
            If Not VerifyData(msg) Then
                Return False
            End If
            Select Case Mode
                Case DATA_FORM_MODE.ModeAdd

                Case DATA_FORM_MODE.ModeUpdate

            End Select
            Dim strRecord As String = ""
            ' Each pass packs four grid rows into one record, with Y as the first row of the
            ' group. With 64 rows, Y runs 0, 4, ..., 60 and gives 16 records; rows after the last
            ' full group of four are not read.
            For Y = 0 To (qgrdBenefitRates.RowCount - 4) Step 4
                With _RateRecord
                    _RateRecord = New PERPAY.RATE
                    _RateRecord = InitializeRateRecord()
                    .DiNo = TELTANORClass.UserDiNo
                    .FyNo = txtFY.Text

                    ' The table code is stored left padded to two characters, so 3 becomes 03.
                    .RecType = cmbBenefitTable.SelectedValue.ToString.PadLeft(2, "0"c)
                    ' Slot 1 is filled only when the row has a name. VerifyData has already
                    ' ensured that such a row also has a base type, base amount and reference
                    ' number.
                    If qgrdBenefitRates.Item(_GRD_NAME, Y).Value IsNot Nothing AndAlso qgrdBenefitRates.Item(_GRD_NAME, Y).Value.ToString <> "" Then

                        .Name1 = qgrdBenefitRates.Item(_GRD_NAME, Y).Value.ToString
                        .BenType1 = qgrdBenefitRates.Item(_GRD_BASE_TYPE, Y).Value.ToString
                        ' Percent amounts are stored times 100, so a grid value of 12.5000 is
                        ' saved as 1250. The cell text is converted to a number by Visual Basic's
                        ' implicit conversion before the multiplication.
                        If qgrdBenefitRates.Item(_GRD_BASE_TYPE, Y).Value.ToString = "P" Then
                            .BaseAmt1 = qgrdBenefitRates.Item(_GRD_BASE_AMOUNT, Y).Value.ToString * 100
                        Else
                            .BaseAmt1 = qgrdBenefitRates.Item(_GRD_BASE_AMOUNT, Y).Value.ToString
                        End If
                        ' A blank or non-numeric limit leaves the limit fields at their initial
                        ' values.
                        If IsNumeric(qgrdBenefitRates.Item(_GRD_LIMIT_AMOUNT, Y).Value.ToString) Then
                            ' For any server type other than QDBI, the full limit goes into
                            ' LimitBig with the ** marker, and LimitAmt gets the same value capped
                            ' at 99999.99. For example, 150000 stores LimitBig 150000 and LimitAmt
                            ' 99999.99. The record load reads LimitBig only when the marker is
                            ' present.
                            If _MySocketProxy.ServerDataType <> "QDBI" Then
                                .LimitBig1 = qgrdBenefitRates.Item(_GRD_LIMIT_AMOUNT, Y).Value.ToString
                                .BigLimitOk1 = "**"
                                .LimitAmt1 = qgrdBenefitRates.Item(_GRD_LIMIT_AMOUNT, Y).Value.ToString
                                If .LimitAmt1 > 99999.99 Then
                                    .LimitAmt1 = 99999.99
                                End If
                            Else
                                .LimitAmt1 = qgrdBenefitRates.Item(_GRD_LIMIT_AMOUNT, Y).Value.ToString
                            End If
                        End If
                        .PrjType1 = qgrdBenefitRates.Item(_GRD_PROJ_TYPE, Y).Value.ToString
                        If IsNumeric(qgrdBenefitRates.Item(_GRD_PROJ_AMOUNT, Y).Value.ToString) Then

                            Select Case .PrjType1
                                Case "P"
                                    .ProjAmt1 = qgrdBenefitRates.Item(_GRD_PROJ_AMOUNT, Y).Value.ToString * 100
                                Case Else
                                    .ProjAmt1 = qgrdBenefitRates.Item(_GRD_PROJ_AMOUNT, Y).Value.ToString
                            End Select

                        End If
                        ' The saved reference number is the combo value, 1 to 25, converted with
                        ' CInt.
                        .BenNo1 = CInt(qgrdBenefitRates.Item(_GRD_REF_NUM, Y).Value.ToString)
                    End If
                    ' Slot 2 follows the slot 1 rules for the second row of the group.
                    If qgrdBenefitRates.Item(_GRD_NAME, Y + 1).Value IsNot Nothing AndAlso qgrdBenefitRates.Item(_GRD_NAME, Y + 1).Value.ToString <> "" Then

                        .Name2 = qgrdBenefitRates.Item(_GRD_NAME, Y + 1).Value.ToString
                        .BenType2 = qgrdBenefitRates.Item(_GRD_BASE_TYPE, Y + 1).Value.ToString
                        If qgrdBenefitRates.Item(_GRD_BASE_TYPE, Y + 1).Value.ToString = "P" Then
                            .BaseAmt2 = qgrdBenefitRates.Item(_GRD_BASE_AMOUNT, Y + 1).Value.ToString * 100
                        Else
                            .BaseAmt2 = qgrdBenefitRates.Item(_GRD_BASE_AMOUNT, Y + 1).Value.ToString
                        End If
                        If IsNumeric(qgrdBenefitRates.Item(_GRD_LIMIT_AMOUNT, Y + 1).Value.ToString) Then
                            If _MySocketProxy.ServerDataType <> "QDBI" Then
                                .LimitBig2 = qgrdBenefitRates.Item(_GRD_LIMIT_AMOUNT, Y + 1).Value.ToString
                                .BigLimitOk2 = "**"
                                .LimitAmt2 = qgrdBenefitRates.Item(_GRD_LIMIT_AMOUNT, Y + 1).Value.ToString
                                If .LimitAmt2 > 99999.99 Then
                                    .LimitAmt2 = 99999.99
                                End If
                            Else
                                .LimitAmt2 = qgrdBenefitRates.Item(_GRD_LIMIT_AMOUNT, Y + 1).Value.ToString
                            End If
                        End If
                        .PrjType2 = qgrdBenefitRates.Item(_GRD_PROJ_TYPE, Y + 1).Value.ToString
                        If IsNumeric(qgrdBenefitRates.Item(_GRD_PROJ_AMOUNT, Y + 1).Value.ToString) Then

                            Select Case .PrjType2
                                Case "P"
                                    .ProjAmt2 = qgrdBenefitRates.Item(_GRD_PROJ_AMOUNT, Y + 1).Value.ToString * 100
                                Case Else
                                    .ProjAmt2 = qgrdBenefitRates.Item(_GRD_PROJ_AMOUNT, Y + 1).Value.ToString
                            End Select

                        End If
                        .BenNo2 = CInt(qgrdBenefitRates.Item(_GRD_REF_NUM, Y + 1).Value.ToString)
                    End If
                    ' Slot 3 follows the slot 1 rules for the third row of the group.
                    If qgrdBenefitRates.Item(_GRD_NAME, Y + 2).Value IsNot Nothing AndAlso qgrdBenefitRates.Item(_GRD_NAME, Y + 2).Value.ToString <> "" Then
                        .Name3 = qgrdBenefitRates.Item(_GRD_NAME, Y + 2).Value.ToString
                        .BenType3 = qgrdBenefitRates.Item(_GRD_BASE_TYPE, Y + 2).Value.ToString
                        If qgrdBenefitRates.Item(_GRD_BASE_TYPE, Y + 2).Value.ToString = "P" Then
                            .BaseAmt3 = qgrdBenefitRates.Item(_GRD_BASE_AMOUNT, Y + 2).Value.ToString * 100
                        Else
                            .BaseAmt3 = qgrdBenefitRates.Item(_GRD_BASE_AMOUNT, Y + 2).Value.ToString
                        End If
                        If IsNumeric(qgrdBenefitRates.Item(_GRD_LIMIT_AMOUNT, Y + 2).Value.ToString) Then
                            If _MySocketProxy.ServerDataType <> "QDBI" Then
                                .LimitBig3 = qgrdBenefitRates.Item(_GRD_LIMIT_AMOUNT, Y + 2).Value.ToString
                                .BigLimitOk3 = "**"
                                .LimitAmt3 = qgrdBenefitRates.Item(_GRD_LIMIT_AMOUNT, Y + 2).Value.ToString
                                If .LimitAmt3 > 99999.99 Then
                                    .LimitAmt3 = 99999.99
                                End If
                            Else
                                .LimitAmt3 = qgrdBenefitRates.Item(_GRD_LIMIT_AMOUNT, Y + 2).Value.ToString
                            End If
                        End If
                        .PrjType3 = qgrdBenefitRates.Item(_GRD_PROJ_TYPE, Y + 2).Value.ToString
                        If IsNumeric(qgrdBenefitRates.Item(_GRD_PROJ_AMOUNT, Y + 2).Value.ToString) Then

                            Select Case .PrjType3
                                Case "P"
                                    .ProjAmt3 = qgrdBenefitRates.Item(_GRD_PROJ_AMOUNT, Y + 2).Value.ToString * 100
                                Case Else
                                    .ProjAmt3 = qgrdBenefitRates.Item(_GRD_PROJ_AMOUNT, Y + 2).Value.ToString
                            End Select

                        End If
                        .BenNo3 = CInt(qgrdBenefitRates.Item(_GRD_REF_NUM, Y + 2).Value.ToString)
                    End If
                    ' Slot 4 follows the slot 1 rules for the fourth row of the group.
                    If qgrdBenefitRates.Item(_GRD_NAME, Y + 3).Value IsNot Nothing AndAlso qgrdBenefitRates.Item(_GRD_NAME, Y + 3).Value.ToString <> "" Then
                        .Name4 = qgrdBenefitRates.Item(_GRD_NAME, Y + 3).Value.ToString
                        .BenType4 = qgrdBenefitRates.Item(_GRD_BASE_TYPE, Y + 3).Value.ToString
                        If qgrdBenefitRates.Item(_GRD_BASE_TYPE, Y + 3).Value.ToString = "P" Then
                            .BaseAmt4 = qgrdBenefitRates.Item(_GRD_BASE_AMOUNT, Y + 3).Value.ToString * 100
                        Else
                            .BaseAmt4 = qgrdBenefitRates.Item(_GRD_BASE_AMOUNT, Y + 3).Value.ToString
                        End If
                        If IsNumeric(qgrdBenefitRates.Item(_GRD_LIMIT_AMOUNT, Y + 3).Value.ToString) Then
                            If _MySocketProxy.ServerDataType <> "QDBI" Then
                                .LimitBig4 = qgrdBenefitRates.Item(_GRD_LIMIT_AMOUNT, Y + 3).Value.ToString
                                .BigLimitOk4 = "**"
                                .LimitAmt4 = qgrdBenefitRates.Item(_GRD_LIMIT_AMOUNT, Y + 3).Value.ToString
                                If .LimitAmt4 > 99999.99 Then
                                    .LimitAmt4 = 99999.99
                                End If
                            Else
                                .LimitAmt4 = qgrdBenefitRates.Item(_GRD_LIMIT_AMOUNT, Y + 3).Value.ToString
                            End If
                        End If
                        .PrjType4 = qgrdBenefitRates.Item(_GRD_PROJ_TYPE, Y + 3).Value.ToString
                        If IsNumeric(qgrdBenefitRates.Item(_GRD_PROJ_AMOUNT, Y + 3).Value.ToString) Then

                            Select Case .PrjType4
                                Case "P"
                                    .ProjAmt4 = qgrdBenefitRates.Item(_GRD_PROJ_AMOUNT, Y + 3).Value.ToString * 100
                                Case Else
                                    .ProjAmt4 = qgrdBenefitRates.Item(_GRD_PROJ_AMOUNT, Y + 3).Value.ToString
                            End Select

                        End If
                        .BenNo4 = CInt(qgrdBenefitRates.Item(_GRD_REF_NUM, Y + 3).Value.ToString)
                    End If
                    ' Numbers the records from 1: Y 0 gives 1, Y 4 gives 2, Y 60 gives 16. The
                    ' record load turns each record back into four consecutive grid rows.
                    .SeqNo = CInt(Y / 4) + 1
                    ' Records are appended in the string layout for the server's data type,
                    ' forming one string for the whole table.
                    strRecord = strRecord + .AsString(_MySocketProxy.ServerDataType)
                End With
            Next

            If Mode = DATA_FORM_MODE.ModeAdd Then
                mctr = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                mctr = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If
            ' Delete overrides the mode choice; only the delete handler sets this flag.
            If _boofromDelete Then
                mctr = GlobalServerCalls.MFOption.MF_OPTION_DELETE
            End If
            Dim cmdSave As New ComplexMasterFileData

            With cmdSave
                ' The record ID is padded to four characters and the district to two, so for
                ' district 7 the key starts with 07.
                .mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " "c)
                .mstrDistrict = TELTANORClass.UserDiNo.PadLeft(2, "0"c)
                .mstrFY = txtFY.Text
                .MFKey = .mstrDistrict & .mstrFY

                ' Uses the same table-buffer test as the delete warning. When the district has
                ' tables, the key also gets the selected table code, for example 07, then the
                ' year, then 3.
                If Trim(UserSecurityManager.USERSEC_BENTBL.Buffer(TELTANORClass.UserDiNo.PadLeft(2, "0"c))) <> "" Then
                    .MFKey = .mstrDistrict & .mstrFY & cmbBenefitTable.SelectedValue.ToString
                End If

                .mstrRecordToSave = strRecord

                ' A False return from SaveRecord leaves Dirty set, so the close prompt still
                ' warns.
                If Not .SaveRecord(mctr, MasterFile, Me) Then

                    Return False
                End If
            End With

            If Mode = DATA_FORM_MODE.ModeAdd Then
                DisplayMessage("Add complete.")
            Else
                'check to see of they deleted some of the data or not

                If _boofromDelete Then
                    DisplayMessage("Delete complete.")
                Else
                    DisplayMessage("Update complete.")
                End If

            End If
            ' After success the focus returns to the table combo and the form is no longer dirty.
            cmbBenefitTable.Focus()
            Dirty = False

            Return True

        Catch ex As Exception
            ' Any exception while packing or sending, such as a non-numeric amount, ends here with
            ' False and this status message.
            DisplayMessage("The record was not saved.")
            Return False

        End Try


    End Function
    ''' <summary>
    ''' Builds a rate record with every text field blank, every number zero and no audit date.
    ''' </summary>
    Private Function InitializeRateRecord() As PERPAY.RATE

        Return New PERPAY.RATE With {.AuditDate = Nothing,
                                     .AuditId = "",
                                     .AuditTime = 0,
                                     .BaseAmt1 = 0,
                                     .BaseAmt2 = 0,
                                     .BaseAmt3 = 0,
                                     .BaseAmt4 = 0,
                                     .BenNo1 = 0,
                                     .BenNo2 = 0,
                                     .BenNo3 = 0,
                                     .BenNo4 = 0,
                                     .BenType1 = "",
                                     .BenType2 = "",
                                     .BenType3 = "",
                                     .BenType4 = "",
                                     .BigLimitOk1 = "",
                                     .BigLimitOk2 = "",
                                     .BigLimitOk3 = "",
                                     .BigLimitOk4 = "",
                                     .LimitAmt1 = 0,
                                     .LimitAmt2 = 0,
                                     .LimitAmt3 = 0,
                                     .LimitAmt4 = 0,
                                     .LimitBig1 = 0,
                                     .LimitBig2 = 0,
                                     .LimitBig3 = 0,
                                     .LimitBig4 = 0,
                                     .Name1 = "",
                                     .Name2 = "",
                                     .Name3 = "",
                                     .Name4 = "",
                                     .SeqNo = 0,
                                     .PrjType1 = "",
                                     .PrjType2 = "",
                                     .PrjType3 = "",
                                     .PrjType4 = "",
                                     .ProjAmt1 = 0,
                                     .ProjAmt2 = 0,
                                     .ProjAmt3 = 0,
                                     .ProjAmt4 = 0,
                                     .Rfu1 = "",
                                     .Rfu2 = "",
                                     .Rfu3 = "",
                                     .Rfu4 = "",
                                     .VdNo1 = 0,
                                     .VdNo2 = 0,
                                     .VdNo3 = 0,
                                     .VdNo4 = 0
                }


    End Function
    ''' <summary>
    ''' Checks the year and every grid row that holds any data, stopping at the first problem with a
    ''' status message and focus on that cell. A row counts as used when it has a name, a type or a
    ''' reference, or an amount that is non-blank and non-zero. Fully empty rows, and rows whose
    ''' only content is 0.00 amounts, are skipped. Any exception during the checks, such as an
    ''' amount that is not numeric, returns False with no message.
    ''' </summary>
    Private Function VerifyData(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify


        Dim y As Integer

        Try
            'use this to make sure the focus moves off of the last typed record into the phys refresh data.  I 'only move off of the entry field when they hit tab
            ValidateChildren()
        Catch ex As Exception

        End Try

        Try
            ' After SetFiscalYear, txtFY holds two characters; a shorter value cannot form the
            ' record key.
            If txtFY.Text.Length < 2 Then
                DisplayMessage("Year is required")
                txtFY.Focus()
                Return False
            End If

            With qgrdBenefitRates
                For y = 0 To .RowCount - 1
                    If (.Item(_GRD_NAME, y).Value IsNot Nothing AndAlso .Item(_GRD_NAME, y).Value.ToString <> "") OrElse _
                    (.Item(_GRD_BASE_TYPE, y).Value IsNot Nothing AndAlso .Item(_GRD_BASE_TYPE, y).Value.ToString <> "") OrElse _
                    (.Item(_GRD_BASE_AMOUNT, y).Value IsNot Nothing AndAlso .Item(_GRD_BASE_AMOUNT, y).Value.ToString <> "" AndAlso CDbl(.Item(_GRD_BASE_AMOUNT, y).Value.ToString) <> 0) OrElse _
                    (.Item(_GRD_LIMIT_AMOUNT, y).Value IsNot Nothing AndAlso .Item(_GRD_LIMIT_AMOUNT, y).Value.ToString <> "" AndAlso CDbl(.Item(_GRD_LIMIT_AMOUNT, y).Value.ToString) <> 0) OrElse _
                    (.Item(_GRD_PROJ_TYPE, y).Value IsNot Nothing AndAlso .Item(_GRD_PROJ_TYPE, y).Value.ToString <> "") OrElse _
                    (.Item(_GRD_PROJ_AMOUNT, y).Value IsNot Nothing AndAlso .Item(_GRD_PROJ_AMOUNT, y).Value.ToString <> "" AndAlso CDbl(.Item(_GRD_PROJ_AMOUNT, y).Value.ToString) <> 0) OrElse _
                    (.Item(_GRD_REF_NUM, y).Value IsNot Nothing AndAlso .Item(_GRD_REF_NUM, y).Value.ToString <> "") Then
                        ' Required fields are checked in grid column order, so the first missing
                        ' one receives the focus.
                        If .Item(_GRD_NAME, y).Value Is Nothing OrElse .Item(_GRD_NAME, y).Value.ToString = "" Then

                            DisplayMessage("Name is required")
                            .GotoCell(y, _GRD_NAME, True)
                            Return False
                        End If
                        If .Item(_GRD_BASE_TYPE, y).Value Is Nothing OrElse .Item(_GRD_BASE_TYPE, y).Value.ToString = "" Then

                            DisplayMessage("Base Type is required")
                            .GotoCell(y, _GRD_BASE_TYPE, True)
                            Return False
                        End If
                        If .Item(_GRD_BASE_AMOUNT, y).Value Is Nothing OrElse .Item(_GRD_BASE_AMOUNT, y).Value.ToString = "" Then

                            DisplayMessage("Base Amount is required")
                            .GotoCell(y, _GRD_BASE_AMOUNT, True)
                            Return False
                        End If

                        ' Percent is capped at 100, which becomes at most 10000 after SaveData's
                        ' times-100 scaling.
                        If .Item(_GRD_BASE_TYPE, y).Value.ToString = "P" AndAlso CDbl(.Item(_GRD_BASE_AMOUNT, y).Value.ToString) > 100 Then

                            DisplayMessage("Base Percent may not be greater than 100.")
                            .GotoCell(y, _GRD_BASE_AMOUNT, True)
                            Return False
                        End If
                        ' A projection amount is optional, but a percent projection may not exceed
                        ' 100.
                        If .Item(_GRD_PROJ_TYPE, y).Value.ToString = "P" Then

                            If .Item(_GRD_PROJ_AMOUNT, y).Value IsNot Nothing AndAlso .Item(_GRD_PROJ_AMOUNT, y).Value.ToString <> "" AndAlso CDbl(.Item(_GRD_PROJ_AMOUNT, y).Value.ToString) > 100 Then
                                DisplayMessage("Project Percent may not be greater than 100.")
                                .GotoCell(y, _GRD_PROJ_AMOUNT, True)
                                Return False
                            End If
                        End If
                        ' A reference number is required because SaveData converts it with CInt.
                        If .Item(_GRD_REF_NUM, y).Value Is Nothing OrElse .Item(_GRD_REF_NUM, y).Value.ToString = "" Then

                            DisplayMessage("Reference Number is required")
                            .GotoCell(y, _GRD_REF_NUM, True)
                            Return False
                        End If
                    End If
                Next y
            End With

        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Empties every grid cell except the row number, clears the copy year and marks the form
    ''' dirty. The grid keeps its rows, so their positions still map to the same record slots at
    ''' save.
    ''' </summary>
    Private Sub ClearScreen()
        Try
            'use this to make sure the focus moves off of the last typed record into the phys refresh data.  I 'only move off of the entry field when they hit tab
            ValidateChildren()
        Catch ex As Exception

        End Try

        Try
            txtFYCopy.Text = ""

            With qgrdBenefitRates
                For y = 0 To .RowCount - 1
                    .Item(_GRD_NAME, y).Value = ""
                    .Item(_GRD_BASE_TYPE, y).Value = ""
                    .Item(_GRD_BASE_AMOUNT, y).Value = ""
                    .Item(_GRD_LIMIT_AMOUNT, y).Value = ""
                    .Item(_GRD_PROJ_TYPE, y).Value = ""
                    .Item(_GRD_PROJ_AMOUNT, y).Value = ""
                    .Item(_GRD_REF_NUM, y).Value = ""
                    .Item(_GRD_REF_NAME, y).Value = ""

                Next y
            End With
        Catch ex As Exception

        End Try
        ' In a form with no mode, the Dirty setter turns this back to false.
        Dirty = True

    End Sub
    ''' <summary>
    ''' Sets menu, toolbar and field state for the current mode. It runs at the end of load, after
    ''' the record load has chosen the mode.
    ''' </summary>
    Private Sub EnableDisableFields()
        Try
            Select Case Mode
                Case DATA_FORM_MODE.ModeAdd
                    tslAudit.Visible = False

                    'Set menu items
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False

                    mnuClear.Enabled = True
                    tsbClear.Enabled = True
                    ' The year comes from the main form and is part of the key, so the year field
                    ' is disabled in both editing modes.
                    txtFY.Enabled = False

                ' In update mode, Delete keeps its designer state.
                Case DATA_FORM_MODE.ModeUpdate
                    'Set menu items
                    mnuClear.Enabled = True
                    tsbClear.Enabled = True
                    txtFY.Enabled = False

                Case DATA_FORM_MODE.ModeUndefined
                    mnuSave.Enabled = False
                    tsbSave.Enabled = False

                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False

                    mnuClear.Enabled = False
                    tsbClear.Enabled = False

                    ' Only the form's direct child controls are disabled, which also blocks
                    ' everything inside container controls. The tool strip and menu stay enabled
                    ' so the form can still be closed.
                    For Each objControl As Control In Me.Controls
                        If Not TypeOf objControl Is ToolStrip AndAlso Not TypeOf objControl Is MenuStrip Then
                            objControl.Enabled = False
                        End If
                    Next

            End Select

        Catch ex As Exception
            'Trap the error
        End Try
    End Sub
    ''' <summary>
    ''' Shows the mode name in the status strip and clears Dirty for an undefined mode. A missing
    ''' status strip is ignored.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        Try
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception
            'Trap the error
        End Try


        'if mode is undefined, turn On the dirty flag off

        If datamode = DATA_FORM_MODE.ModeUndefined Then
            Dirty = False
        End If
    End Sub
    ''' <summary>
    ''' Creates _SSManager, which the Dirty setter and the record load rely on, and sets the caption
    ''' from the title and the district number and name. The current Mode is passed so the strip
    ''' starts with the mode set before load.
    ''' </summary>
    Private Sub SetUpStatusStrips()
        'Instantiate the statusstrip manager
        _SSManager = New TELTANORStatusStripManager(Me)

        'Attach a status strip to this form, with name labels
        _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, TELTANORStatusStripMode.Standard, Mode)

        'Make certain the status strip is in front of all other controls
        ssStatus.BringToFront()

        'Setup the title bar caption with the sitename, formname, version, districtno, and districtname
        CoreRoutines.SetupFormCaption(Me, _MyTitle, TELTANORClass.UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")

    End Sub
    ''' <summary>
    ''' Loads each icon from the shared resource set for the window, menu and toolbar, and sets the
    ''' toolbar tool tips.
    ''' </summary>
    Private Sub SetupIcons()
        'Set the window icon
        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")

        'Add icons to the toolstrip on the form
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

        tsbClearRate.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap

        mnuPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap

    End Sub
    ''' <summary>
    ''' Builds an audit line of ID, date and time joined by hyphens: the trimmed ID, the date passed
    ''' through getMMDDYYYYDateFromDate, and the time padded to eight digits and passed to
    ''' GetTimeFormatted. For example, time 93000 becomes 00093000 before formatting. Returns an
    ''' empty string if any step throws.
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, _
                                   ByVal strDate As Date, _
                                   ByVal strTime As Integer) As String


        Dim strAudit As String = ""
        Try
            strAudit = strID.Trim & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))
        Catch ex As Exception
            'Do nothing, but trap the error.
        End Try

        'Format the string and return it
        Return strAudit
    End Function
    ''' <summary>
    ''' All user feedback in this form goes to this status label; a missing label or any error is
    ''' ignored.
    ''' </summary>
    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            If tslStatus Is Nothing Then Exit Sub
            tslStatus.Text = pstrMessage

        Catch ex As Exception
            'Trap the error
        End Try
    End Sub
    ''' <summary>
    ''' Puts the fiscal year into txtFY. A four-character fiscal year keeps only its third and
    ''' fourth characters, because txtFY holds at most two characters and VerifyData requires two.
    ''' </summary>
    Private Sub SetFiscalYear()
        If _mainForm.FiscalYear.Length = 4 Then
            txtFY.Text = Mid(_mainForm.FiscalYear, 3, 2)
        Else
            txtFY.Text = _mainForm.FiscalYear
        End If
    End Sub
    ''' <summary>
    ''' Fetches the rate record for the district, year and table, rebuilds _RateTable from it and
    ''' rebinds the grid through Setdata. Each stored record expands into four grid rows numbered
    ''' from 01, whether or not each slot is used, so row positions match SaveData's groups of four.
    ''' In copy mode the key comes from the copy fields and Mode is left unchanged; otherwise the
    ''' reply sets the mode. Errors are swallowed, leaving the table as far as it got.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Try
            ' Refreshes the year from the main form on every load.
            SetFiscalYear()

            Dim rsTempDateCall As GlobalServerCalls.RecordCall = New GlobalServerCalls.RecordCall
            _RateRecord = New PERPAY.RATE

            Dim strRetVal As String

            ' Server message boxes are suppressed for this fetch.
            GlobalServerCalls._DoNotShowMessageBox = True

            With rsTempDateCall
                If _booCopy Then
                    .FY = txtFYCopy.Text
                    If cmbBenefitTableCopy.SelectedValue Is Nothing OrElse cmbBenefitTableCopy.SelectedValue.ToString = "" Then
                        ' With no copy table chosen, the copy source is table 0 of the copy year.
                        .MFKey = TELTANORClass.UserDiNo & txtFYCopy.Text & "0"
                    Else
                        .MFKey = TELTANORClass.UserDiNo & txtFYCopy.Text & cmbBenefitTableCopy.SelectedValue.ToString
                    End If
                Else
                    .FY = txtFY.Text
                    .MFKey = TELTANORClass.UserDiNo & txtFY.Text & cmbBenefitTable.SelectedValue.ToString

                End If
                .District = TELTANORClass.UserDiNo

                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""

            End With

            ' Taken before the fetch, from the main table combo even during a copy, so a later
            ' refusal in the table handler reverts to this table.
            _CurrentTable = cmbBenefitTable.SelectedValue.ToString
            ' Only the 03 and 04 replies rebuild the table. Any other reply only posts a status
            ' message, and the existing rows are rebound.
            strRetVal = GlobalServerCalls.CallForMasterfileRecord(rsTempDateCall, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)

            Select Case strRetVal
                Case "03"
                    Try
                        Dim arrAllData(1) As String ' 0 - MasterFileData, 1 - OrigDBI Data 
                        arrAllData(0) = GlobalServerCalls._LastMFRecord
                        ' The old rows are removed before the emptiness check. An empty 03 reply
                        ' therefore leaves an empty table and exits before the mode change and
                        ' Setdata.
                        _RateTable.Rows.Clear()

                        'if there isn't a record there don't display anything

                        If arrAllData(LBound(arrAllData)) Is Nothing Then
                            _IsProcessing = False
                            Exit Sub
                        End If

                        ' One chunk per stored record, sized for the server's data type.
                        Dim pvarData() As String = SplitRecords(arrAllData, PERPAY.RATE.GetSize(_MySocketProxy.ServerDataType), False)
                        Dim rowRate As DataRow
                        ' Running grid row number across all records: record 1 fills rows 01 to
                        ' 04, and record 2 fills rows 05 to 08.
                        Dim x As Integer = 1
                        For Each objString In pvarData
                            _RateRecord = _RateRecord.FromString(objString, _MySocketProxy.ServerDataType)
                            With _RateTable
                                ' A named slot becomes a full row. An unnamed slot still becomes a
                                ' numbered blank row, so later slots keep their positions.
                                If _RateRecord.Name1.Length > 0 Then
                                    rowRate = .NewRow
                                    rowRate.Item("RowNumber") = x.ToString.PadLeft(2, "0"c)
                                    x = x + 1
                                    rowRate.Item("BenName") = _RateRecord.Name1
                                    rowRate.Item("BaseType") = _RateRecord.BenType1
                                    Select Case _RateRecord.BenType1
                                        Case "P"
                                            ' Percent amounts are stored times 100, so 1250 shows
                                            ' as 12.5000. Types D, F, V and B show two decimals,
                                            ' and any other type leaves the cell empty.
                                            rowRate.Item("BaseAmt") = FormatNumber(_RateRecord.BaseAmt1 / 100, 4, TriState.True)
                                        Case "D", "F", "V", "B"
                                            rowRate.Item("BaseAmt") = FormatNumber(_RateRecord.BaseAmt1, 2, TriState.True)
                                    End Select

                                    Dim dblLimitAmt As Double
                                    ' The ** marker written by SaveData for non-QDBI servers means
                                    ' LimitBig holds the uncapped limit; otherwise the capped
                                    ' LimitAmt is shown.
                                    If _RateRecord.BigLimitOk1 = "**" AndAlso _MySocketProxy.ServerDataType <> "QDBI" Then
                                        dblLimitAmt = _RateRecord.LimitBig1
                                    Else
                                        dblLimitAmt = _RateRecord.LimitAmt1
                                    End If
                                    rowRate.Item("LimitAmt") = FormatNumber(dblLimitAmt, 2, TriState.True)
                                    rowRate.Item("PT") = _RateRecord.PrjType1
                                    Select Case _RateRecord.PrjType1
                                        Case "P"
                                            ' Only P projections are scaled; every other type,
                                            ' including blank, shows two decimals.
                                            rowRate.Item("ProjectAmt") = FormatNumber(_RateRecord.ProjAmt1 / 100, 4, TriState.True)

                                        Case Else
                                            rowRate.Item("ProjectAmt") = FormatNumber(_RateRecord.ProjAmt1, 2, TriState.True)

                                    End Select
                                    rowRate.Item("RefNum") = _RateRecord.BenNo1
                                    If IsNumeric(_RateRecord.BenNo1) Then
                                        ' The name is looked up by reference number in
                                        ' _BenCtlData, so GetBenefitCtlData must already have run.
                                        rowRate.Item("RefNamw") = _BenCtlData(_RateRecord.BenNo1)
                                    End If
                                    .Rows.Add(rowRate)
                                Else
                                    rowRate = .NewRow
                                    rowRate.Item("RowNumber") = x.ToString.PadLeft(2, "0"c)
                                    x = x + 1
                                    .Rows.Add(rowRate)
                                End If
                                ' Slot 2 follows the slot 1 rules and fills the next row number.
                                If _RateRecord.Name2.Length > 0 Then
                                    rowRate = .NewRow
                                    rowRate.Item("RowNumber") = x.ToString.PadLeft(2, "0"c)
                                    x = x + 1
                                    rowRate.Item("BenName") = _RateRecord.Name2
                                    rowRate.Item("BaseType") = _RateRecord.BenType2
                                    Select Case _RateRecord.BenType2
                                        Case "P"
                                            rowRate.Item("BaseAmt") = FormatNumber(_RateRecord.BaseAmt2 / 100, 4, TriState.True)
                                        Case "D", "F", "V", "B"
                                            rowRate.Item("BaseAmt") = FormatNumber(_RateRecord.BaseAmt2, 2, TriState.True)
                                    End Select

                                    Dim dblLimitAmt As Double
                                    If _RateRecord.BigLimitOk2 = "**" AndAlso _MySocketProxy.ServerDataType <> "QDBI" Then
                                        dblLimitAmt = _RateRecord.LimitBig2
                                    Else
                                        dblLimitAmt = _RateRecord.LimitAmt2
                                    End If
                                    rowRate.Item("LimitAmt") = FormatNumber(dblLimitAmt, 2, TriState.True)
                                    rowRate.Item("PT") = _RateRecord.PrjType2
                                    Select Case _RateRecord.PrjType2
                                        Case "P"
                                            rowRate.Item("ProjectAmt") = FormatNumber(_RateRecord.ProjAmt2 / 100, 4, TriState.True)

                                        Case Else
                                            rowRate.Item("ProjectAmt") = FormatNumber(_RateRecord.ProjAmt2, 2, TriState.True)

                                    End Select

                                    rowRate.Item("RefNum") = _RateRecord.BenNo2
                                    If IsNumeric(_RateRecord.BenNo2) Then
                                        rowRate.Item("RefNamw") = _BenCtlData(_RateRecord.BenNo2)
                                    End If
                                    .Rows.Add(rowRate)
                                Else
                                    rowRate = .NewRow
                                    rowRate.Item("RowNumber") = x.ToString.PadLeft(2, "0"c)
                                    x = x + 1
                                    .Rows.Add(rowRate)
                                End If
                                ' Slot 3 follows the slot 1 rules and fills the next row number.
                                If _RateRecord.Name3.Length > 0 Then
                                    rowRate = .NewRow
                                    rowRate.Item("RowNumber") = x.ToString.PadLeft(2, "0"c)
                                    x = x + 1
                                    rowRate.Item("BenName") = _RateRecord.Name3
                                    rowRate.Item("BaseType") = _RateRecord.BenType3
                                    Select Case _RateRecord.BenType3
                                        Case "P"
                                            rowRate.Item("BaseAmt") = FormatNumber(_RateRecord.BaseAmt3 / 100, 4, TriState.True)
                                        Case "D", "F", "V", "B"
                                            rowRate.Item("BaseAmt") = FormatNumber(_RateRecord.BaseAmt3, 2, TriState.True)
                                    End Select

                                    Dim dblLimitAmt As Double
                                    If _RateRecord.BigLimitOk3 = "**" AndAlso _MySocketProxy.ServerDataType <> "QDBI" Then
                                        dblLimitAmt = _RateRecord.LimitBig3
                                    Else
                                        dblLimitAmt = _RateRecord.LimitAmt3
                                    End If
                                    rowRate.Item("LimitAmt") = FormatNumber(dblLimitAmt, 2, TriState.True)
                                    rowRate.Item("PT") = _RateRecord.PrjType3
                                    Select Case _RateRecord.PrjType3
                                        Case "P"
                                            rowRate.Item("ProjectAmt") = FormatNumber(_RateRecord.ProjAmt3 / 100, 4, TriState.True)

                                        Case Else
                                            rowRate.Item("ProjectAmt") = FormatNumber(_RateRecord.ProjAmt3, 2, TriState.True)

                                    End Select
                                    rowRate.Item("RefNum") = _RateRecord.BenNo3
                                    If IsNumeric(_RateRecord.BenNo3) Then
                                        rowRate.Item("RefNamw") = _BenCtlData(_RateRecord.BenNo3)
                                    End If
                                    .Rows.Add(rowRate)
                                Else
                                    rowRate = .NewRow
                                    rowRate.Item("RowNumber") = x.ToString.PadLeft(2, "0"c)
                                    x = x + 1
                                    .Rows.Add(rowRate)
                                End If
                                ' Slot 4 follows the slot 1 rules and fills the next row number,
                                ' completing this record's four rows.
                                If _RateRecord.Name4.Length > 0 Then
                                    rowRate = .NewRow
                                    rowRate.Item("RowNumber") = x.ToString.PadLeft(2, "0"c)
                                    x = x + 1
                                    rowRate.Item("BenName") = _RateRecord.Name4
                                    rowRate.Item("BaseType") = _RateRecord.BenType4
                                    Select Case _RateRecord.BenType4
                                        Case "P"
                                            rowRate.Item("BaseAmt") = FormatNumber(_RateRecord.BaseAmt4 / 100, 4, TriState.True)
                                        Case "D", "F", "V", "B"
                                            rowRate.Item("BaseAmt") = FormatNumber(_RateRecord.BaseAmt4, 2, TriState.True)
                                    End Select

                                    Dim dblLimitAmt As Double
                                    If _RateRecord.BigLimitOk4 = "**" AndAlso _MySocketProxy.ServerDataType <> "QDBI" Then
                                        dblLimitAmt = _RateRecord.LimitBig4
                                    Else
                                        dblLimitAmt = _RateRecord.LimitAmt4
                                    End If
                                    rowRate.Item("LimitAmt") = FormatNumber(dblLimitAmt, 2, TriState.True)
                                    rowRate.Item("PT") = _RateRecord.PrjType4
                                    Select Case _RateRecord.PrjType4
                                        Case "P"
                                            rowRate.Item("ProjectAmt") = FormatNumber(_RateRecord.ProjAmt4 / 100, 4, TriState.True)

                                        Case Else
                                            rowRate.Item("ProjectAmt") = FormatNumber(_RateRecord.ProjAmt4, 2, TriState.True)

                                    End Select
                                    rowRate.Item("RefNum") = _RateRecord.BenNo4
                                    If IsNumeric(_RateRecord.BenNo4) Then
                                        rowRate.Item("RefNamw") = _BenCtlData(_RateRecord.BenNo4)
                                    End If
                                    .Rows.Add(rowRate)
                                Else
                                    rowRate = .NewRow
                                    rowRate.Item("RowNumber") = x.ToString.PadLeft(2, "0"c)
                                    x = x + 1
                                    .Rows.Add(rowRate)
                                End If
                            End With
                        Next
                    Catch ex As Exception

                    End Try
                    ' A copy brings in another year's rows without changing the mode, so saving
                    ' writes them under the current year and table.
                    If Not _booCopy Then
                        Mode = DATA_FORM_MODE.ModeUpdate
                        _SSManager.setDataAccessMode(DATA_FORM_MODE.ModeUpdate)
                    End If

                ' With no record, the form gets 64 blank numbered rows, enough for 16 records at
                ' save, and switches to add mode.
                Case "04"
                    _RateTable.Rows.Clear()
                    Dim rowRate As DataRow
                    Dim x As Integer = 0
                    ' x runs from 0 to 63, giving rows 01 to 64.
                    Do While x <= 63
                        With _RateTable
                            rowRate = .NewRow
                            rowRate.Item("RowNumber") = (x + 1).ToString.PadLeft(2, "0"c)
                            .Rows.Add(rowRate)
                            x = x + 1
                        End With
                    Loop
                    If Not _booCopy Then
                        Mode = DATA_FORM_MODE.ModeAdd
                        _SSManager.setDataAccessMode(DATA_FORM_MODE.ModeAdd)
                    End If

                Case Else
                    DisplayMessage("Server did not respond")
            End Select
            If Not IsNothing(_RateTable) Then
                ' _RateTable is created with the form and never set to Nothing in this class, so
                ' the grid is rebound whenever execution reaches this point.
                Setdata(Nothing)
            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Only clears _FormLoading, ending the guard that blocks the table combo handler.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings

        Try

        Finally
            _FormLoading = False
        End Try


    End Sub
    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord

    End Sub
    ''' <summary>
    ''' Rebuilds the grid columns in the order given by the _GRD constants, binds them to _RateTable
    ''' and applies the per-row limit locking. _FormLoading is set for the duration. Dirty is
    ''' cleared at the end, because binding raises cell value changes that would otherwise mark the
    ''' form dirty.
    ''' </summary>
    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        'Set the bindings

        Try
            _FormLoading = True
            ' Columns are removed first so repeated loads do not stack duplicate columns.
            qgrdBenefitRates.Columns.Clear()

            With qgrdBenefitRates
                ' Columns are defined by hand, so the binding must not create extra ones from
                ' _RateTable.
                .AutoGenerateColumns = False

                'Set information on money fields
                .GlobalMoneyTextBox.DisplayZeroWhenEmpty = False
                .GlobalMoneyTextBox.DisplayDollarSign = True
                .GlobalMoneyTextBox.DisplayCommas = True
                .GlobalMoneyTextBox.MoneyPrecision = 2
                .GlobalMoneyTextBox.GridReturnUnformatted = False
                .GlobalMoneyTextBox.UnformattedLength = 15
                .GlobalMoneyTextBox.AllowNegativeNumbers = False

                'Build columns
                .Columns.Add(New DataGridViewTextBoxColumn)
                ' Row number column: a narrow, read-only display of the RowNumber string.
                .Columns(_GRD_ROW_NUMBER).Name = "Row Number"
                .Columns(_GRD_ROW_NUMBER).HeaderText = ""
                .Columns(_GRD_ROW_NUMBER).Visible = True
                .Columns(_GRD_ROW_NUMBER).Width = 25
                .Columns(_GRD_ROW_NUMBER).Resizable = DataGridViewTriState.False
                .Columns(_GRD_ROW_NUMBER).ReadOnly = True

                .Columns.Add(New DataGridViewTextBoxColumn)
                .Columns(_GRD_NAME).Name = "Benefit Name"
                .Columns(_GRD_NAME).HeaderText = "Benefit Name"
                .Columns(_GRD_NAME).Visible = True

                ' Combo columns store the code in Value and show Description, so a cell value of D
                ' shows Dollar (Prorated by FTE).
                Dim lcboBaseType As New DataGridViewComboBoxColumn()
                lcboBaseType.DataSource = _BaseType
                lcboBaseType.DisplayMember = "Description"
                lcboBaseType.ValueMember = "Value"
                .Columns.Add(lcboBaseType)
                .Columns(_GRD_BASE_TYPE).Name = "Base Type"
                .Columns(_GRD_BASE_TYPE).HeaderText = "Base Type"
                .Columns("Base Type").ReadOnly = False
                .Columns("Base Type").Visible = True
                .Columns("Base Type").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns("Base Type").SortMode = DataGridViewColumnSortMode.NotSortable

                ' Money columns use the grid-wide settings above; EditingControlShowing adjusts
                ' precision and maximum per cell while editing.
                .Columns.Add(New TELTANORMoneyTextBoxColumn2)
                .Columns(_GRD_BASE_AMOUNT).Name = "Base Amount"
                .Columns(_GRD_BASE_AMOUNT).HeaderText = "Base Amount/%"
                .Columns(_GRD_BASE_AMOUNT).Visible = True
                .Columns(_GRD_BASE_AMOUNT).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add(New TELTANORMoneyTextBoxColumn2)
                .Columns(_GRD_LIMIT_AMOUNT).Name = "Limit Amount"
                .Columns(_GRD_LIMIT_AMOUNT).HeaderText = "Limit Amount"
                .Columns(_GRD_LIMIT_AMOUNT).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                Dim lcboPType As New DataGridViewComboBoxColumn()
                lcboPType.DataSource = _PType
                lcboPType.DisplayMember = "Description"
                lcboPType.ValueMember = "Value"
                .Columns.Add(lcboPType)
                .Columns(_GRD_PROJ_TYPE).Name = "PT"
                .Columns(_GRD_PROJ_TYPE).HeaderText = "PT"
                .Columns("PT").ReadOnly = False
                .Columns("PT").Visible = True
                .Columns("PT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns("PT").SortMode = DataGridViewColumnSortMode.NotSortable

                .Columns.Add(New TELTANORMoneyTextBoxColumn2)
                .Columns(_GRD_PROJ_AMOUNT).Name = "Project Amount"
                .Columns(_GRD_PROJ_AMOUNT).HeaderText = "Project Amount/%"
                .Columns(_GRD_PROJ_AMOUNT).Visible = True
                .Columns(_GRD_PROJ_AMOUNT).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                ' The reference combo stores 1 to 25 and shows 01 to 25.
                Dim lcboRefNum As New DataGridViewComboBoxColumn()
                lcboRefNum.DataSource = _RefNum
                lcboRefNum.DisplayMember = "Description"
                lcboRefNum.ValueMember = "Value"
                .Columns.Add(lcboRefNum)
                .Columns(_GRD_REF_NUM).Name = "Reference"
                .Columns(_GRD_REF_NUM).HeaderText = "Reference #"
                .Columns("Reference").ReadOnly = False
                .Columns("Reference").Visible = True
                .Columns("Reference").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns("Reference").SortMode = DataGridViewColumnSortMode.NotSortable

                .Columns.Add(New DataGridViewTextBoxColumn)
                .Columns(_GRD_REF_NAME).Name = "Name"
                .Columns(_GRD_REF_NAME).HeaderText = "Name"
                .Columns(_GRD_REF_NAME).ReadOnly = True
                .Columns(_GRD_REF_NAME).Visible = True

                ' DataPropertyName is set after binding because the columns were added by hand.
                ' Each name must match a column of _RateTable.
                .DataSource = _RateTable

                .Columns("Row Number").DataPropertyName = "RowNumber"
                .Columns("Benefit Name").DataPropertyName = "BenName"
                .Columns("Base Type").DataPropertyName = "BaseType"
                .Columns("Base Amount").DataPropertyName = "BaseAmt"
                .Columns("Limit Amount").DataPropertyName = "LimitAmt"
                .Columns("PT").DataPropertyName = "PT"
                .Columns("Project Amount").DataPropertyName = "ProjectAmt"
                .Columns("Reference").DataPropertyName = "RefNum"
                .Columns("Name").DataPropertyName = "RefNamw"

            End With
            ' Locks the limit cell on named rows whose base type is not P.
            EnableDisableCell()
        Catch ex As Exception
            'Do nothing.  Just trap the error; no need to log it.
        Finally
            ' Runs even if building the grid failed, so a load never leaves the form dirty.
            Dirty = False
            _FormLoading = False
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Blanks every editable cell of the current grid row but keeps its row number, so the row
    ''' stays in place. A blank row counts as empty for VerifyData and is skipped when slots are
    ''' filled at save. The change raises CellValueChanged, which marks the form dirty.
    ''' </summary>
    Private Sub tsbClearRate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClearRate.Click

        Try
            'use this to make sure the focus moves off of the last typed record into the phys refresh data.  I 'only move off of the entry field when they hit tab
            ValidateChildren()
        Catch ex As Exception

        End Try

        With qgrdBenefitRates

            .Item(_GRD_NAME, .RowIndex).Value = ""
            .Item(_GRD_BASE_TYPE, .RowIndex).Value = ""
            .Item(_GRD_BASE_AMOUNT, .RowIndex).Value = ""
            .Item(_GRD_LIMIT_AMOUNT, .RowIndex).Value = ""
            .Item(_GRD_PROJ_TYPE, .RowIndex).Value = ""
            .Item(_GRD_PROJ_AMOUNT, .RowIndex).Value = ""
            .Item(_GRD_REF_NUM, .RowIndex).Value = ""
            .Item(_GRD_REF_NAME, .RowIndex).Value = ""

        End With

    End Sub

    ''' <summary>
    ''' After a cell is left, reformats amounts to match the row's types and keeps dependent cells
    ''' consistent.
    ''' </summary>
    Private Sub qgrdBenefitRates_CellValidated(ByVal sender As Object, ByVal e As Windows.Forms.DataGridViewCellEventArgs) Handles qgrdBenefitRates.CellValidated

        Select Case e.ColumnIndex
            ' Changing the base type reformats the base amount: four decimals for P, two
            ' otherwise. Only P rows may have a limit; for other types the limit cell is locked
            ' and set to 0.00, which VerifyData treats as empty.
            Case _GRD_BASE_TYPE
                Dim strtype As String = qgrdBenefitRates.Item(_GRD_BASE_TYPE, e.RowIndex).Value.ToString
                Select Case strtype
                    Case "P"
                        If qgrdBenefitRates.Item(_GRD_BASE_AMOUNT, e.RowIndex).Value IsNot Nothing AndAlso qgrdBenefitRates.Item(_GRD_BASE_AMOUNT, e.RowIndex).Value.ToString <> "" Then
                            qgrdBenefitRates.Item(_GRD_BASE_AMOUNT, e.RowIndex).Value = FormatNumber(CDbl(qgrdBenefitRates.Item(_GRD_BASE_AMOUNT, e.RowIndex).Value.ToString), 4, TriState.True)
                        End If
                        qgrdBenefitRates.Item(_GRD_LIMIT_AMOUNT, e.RowIndex).ReadOnly = False
                    Case Else
                        If qgrdBenefitRates.Item(_GRD_BASE_AMOUNT, e.RowIndex).Value IsNot Nothing AndAlso qgrdBenefitRates.Item(_GRD_BASE_AMOUNT, e.RowIndex).Value.ToString <> "" Then
                            qgrdBenefitRates.Item(_GRD_BASE_AMOUNT, e.RowIndex).Value = FormatNumber(CDbl(qgrdBenefitRates.Item(_GRD_BASE_AMOUNT, e.RowIndex).Value.ToString), 2, TriState.True)
                        End If
                        qgrdBenefitRates.Item(_GRD_LIMIT_AMOUNT, e.RowIndex).ReadOnly = True
                        qgrdBenefitRates.Item(_GRD_LIMIT_AMOUNT, e.RowIndex).Value = "0.00"
                End Select

            ' Reformats a typed base amount by the row's base type, so 12.5 on a P row becomes
            ' 12.5000.
            Case _GRD_BASE_AMOUNT
                Select Case qgrdBenefitRates.Item(_GRD_BASE_TYPE, e.RowIndex).Value.ToString
                    Case "P"
                        If qgrdBenefitRates.Item(_GRD_BASE_AMOUNT, e.RowIndex).Value IsNot Nothing AndAlso qgrdBenefitRates.Item(_GRD_BASE_AMOUNT, e.RowIndex).Value.ToString <> "" Then
                            qgrdBenefitRates.Item(_GRD_BASE_AMOUNT, e.RowIndex).Value = FormatNumber(CDbl(qgrdBenefitRates.Item(_GRD_BASE_AMOUNT, e.RowIndex).Value.ToString), 4, TriState.True)
                        End If
                    Case Else
                        If qgrdBenefitRates.Item(_GRD_BASE_AMOUNT, e.RowIndex).Value IsNot Nothing AndAlso qgrdBenefitRates.Item(_GRD_BASE_AMOUNT, e.RowIndex).Value.ToString <> "" Then
                            qgrdBenefitRates.Item(_GRD_BASE_AMOUNT, e.RowIndex).Value = FormatNumber(CDbl(qgrdBenefitRates.Item(_GRD_BASE_AMOUNT, e.RowIndex).Value.ToString), 2, TriState.True)
                        End If
                End Select

            ' Limits always show two decimals.
            Case _GRD_LIMIT_AMOUNT
                If qgrdBenefitRates.Item(_GRD_LIMIT_AMOUNT, e.RowIndex).Value IsNot Nothing AndAlso qgrdBenefitRates.Item(_GRD_LIMIT_AMOUNT, e.RowIndex).Value.ToString <> "" Then
                    qgrdBenefitRates.Item(_GRD_LIMIT_AMOUNT, e.RowIndex).Value = FormatNumber(CDbl(qgrdBenefitRates.Item(_GRD_LIMIT_AMOUNT, e.RowIndex).Value.ToString), 2, TriState.True)
                End If
            ' Either a projection type change or an amount change reformats the amount, so
            ' switching to P immediately shows four decimals.
            Case _GRD_PROJ_TYPE, _GRD_PROJ_AMOUNT
                If qgrdBenefitRates.Item(_GRD_PROJ_AMOUNT, e.RowIndex).Value IsNot Nothing AndAlso qgrdBenefitRates.Item(_GRD_PROJ_AMOUNT, e.RowIndex).Value.ToString <> "" Then
                    Select Case qgrdBenefitRates.Item(_GRD_PROJ_TYPE, e.RowIndex).Value.ToString
                        Case "P"
                            qgrdBenefitRates.Item(_GRD_PROJ_AMOUNT, e.RowIndex).Value = FormatNumber(CDbl(qgrdBenefitRates.Item(_GRD_PROJ_AMOUNT, e.RowIndex).Value.ToString), 4, TriState.True)
                        Case Else
                            qgrdBenefitRates.Item(_GRD_PROJ_AMOUNT, e.RowIndex).Value = FormatNumber(CDbl(qgrdBenefitRates.Item(_GRD_PROJ_AMOUNT, e.RowIndex).Value.ToString), 2, TriState.True)
                    End Select
                End If
            ' Choosing a reference fills the read-only name column from _BenCtlData; clearing the
            ' reference clears the name.
            Case _GRD_REF_NUM
                If qgrdBenefitRates.Item(_GRD_REF_NUM, e.RowIndex).Value IsNot Nothing AndAlso qgrdBenefitRates.Item(_GRD_REF_NUM, e.RowIndex).Value.ToString <> "" Then
                    qgrdBenefitRates.Item(_GRD_REF_NAME, e.RowIndex).Value = _BenCtlData(CInt(qgrdBenefitRates.Item(_GRD_REF_NUM, e.RowIndex).Value.ToString))
                Else
                    qgrdBenefitRates.Item(_GRD_REF_NAME, e.RowIndex).Value = ""
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Loads another year's rates, and optionally another table's, into an empty grid as a starting
    ''' point. It refuses when any row holds data, so nothing on screen is overwritten, and does
    ''' nothing without a copy year.
    ''' </summary>
    Private Sub qbtnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qbtnCopy.Click
        If LineEntered() Then
            DisplayMessage("Copy From is not allowed when there are entries in the grid.")
            Exit Sub
        End If

        If txtFYCopy IsNot Nothing Then
            If txtFYCopy.Text.Length <> 0 Then
                ' Set only around the reload. It switches the key to the copy fields and stops the
                ' mode from changing.
                _booCopy = True
                GetComplicatedMasterFileRecord()
                ' Set after the reload because Setdata clears Dirty. The copied rows exist only on
                ' screen until saved.
                Dirty = True
                _booCopy = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Returns True when any grid row holds data, using the same test as VerifyData. Text fields
    ''' count when non-blank and amounts only when non-zero, so a 0.00 limit set by the type rules
    ''' does not count.
    ''' </summary>
    Function LineEntered() As Boolean

        With qgrdBenefitRates
            For y = 0 To .RowCount - 1
                If (.Item(_GRD_NAME, y).Value IsNot Nothing AndAlso .Item(_GRD_NAME, y).Value.ToString <> "") OrElse _
                (.Item(_GRD_BASE_TYPE, y).Value IsNot Nothing AndAlso .Item(_GRD_BASE_TYPE, y).Value.ToString <> "") OrElse _
                (.Item(_GRD_BASE_AMOUNT, y).Value IsNot Nothing AndAlso .Item(_GRD_BASE_AMOUNT, y).Value.ToString <> "" AndAlso CDbl(.Item(_GRD_BASE_AMOUNT, y).Value.ToString) <> 0) OrElse _
                (.Item(_GRD_LIMIT_AMOUNT, y).Value IsNot Nothing AndAlso .Item(_GRD_LIMIT_AMOUNT, y).Value.ToString <> "" AndAlso CDbl(.Item(_GRD_LIMIT_AMOUNT, y).Value.ToString) <> 0) OrElse _
                (.Item(_GRD_PROJ_TYPE, y).Value IsNot Nothing AndAlso .Item(_GRD_PROJ_TYPE, y).Value.ToString <> "") OrElse _
                (.Item(_GRD_PROJ_AMOUNT, y).Value IsNot Nothing AndAlso .Item(_GRD_PROJ_AMOUNT, y).Value.ToString <> "" AndAlso CDbl(.Item(_GRD_PROJ_AMOUNT, y).Value.ToString) <> 0) OrElse _
                (.Item(_GRD_REF_NUM, y).Value IsNot Nothing AndAlso .Item(_GRD_REF_NUM, y).Value.ToString <> "") Then
                    Return True
                End If
            Next
        End With

        Return False
    End Function

    ''' <summary>
    ''' Any cell change marks the form dirty; Setdata clears the flag after its own binding changes.
    ''' </summary>
    Private Sub qgrdBenefitRates_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles qgrdBenefitRates.CellValueChanged
        Dirty = True
    End Sub

    ''' <summary>
    ''' Configures the editor for the cell being edited: the name length, and for amounts the
    ''' precision, maximum and length according to the row's type.
    ''' </summary>
    Private Sub qgrdBenefitRates_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles qgrdBenefitRates.EditingControlShowing
        Dim i As Integer = qgrdBenefitRates.CurrentCell.ColumnIndex
        Select Case i
            Case _GRD_NAME
                Try
                    Dim tb As New TextBox
                    ' Benefit names are limited to 8 characters in the editor.
                    TryCast(e.Control, TextBox).MaxLength = 8
                Catch ex As Exception

                End Try
            Case _GRD_BASE_AMOUNT

                Dim tb As TELTANORMoneyTextBoxEditingControl = TryCast(e.Control, TELTANORMoneyTextBoxEditingControl)
                CType(tb, TELTANORMoneyTextBoxControl).DisplayZeroWhenEmpty = False
                CType(tb, TELTANORMoneyTextBoxControl).DisplayDollarSign = False
                CType(tb, TELTANORMoneyTextBoxControl).DisplayCommas = False

                ' Percent entries take four decimals up to 100; dollar entries take two decimals
                ' up to 99999.99.
                If qgrdBenefitRates.Item(_GRD_BASE_TYPE, qgrdBenefitRates.CurrentCell.RowIndex).Value.ToString = "P" Then
                    CType(tb, TELTANORMoneyTextBoxControl).MoneyPrecision = 4
                    CType(tb, TELTANORMoneyTextBoxControl).MaxAmount = 100.0
                Else
                    CType(tb, TELTANORMoneyTextBoxControl).MoneyPrecision = 2
                    CType(tb, TELTANORMoneyTextBoxControl).MaxAmount = 99999.99
                End If
                CType(tb, TELTANORMoneyTextBoxControl).AllowNegativeNumbers = False
                tb.MaxLength = 8

            ' Limits accept up to 999999999.99 in the editor. SaveData keeps the full value in
            ' LimitBig, except for QDBI servers, where only LimitAmt is set.
            Case _GRD_LIMIT_AMOUNT
                Dim tb As TELTANORMoneyTextBoxEditingControl = TryCast(e.Control, TELTANORMoneyTextBoxEditingControl)
                CType(tb, TELTANORMoneyTextBoxControl).DisplayZeroWhenEmpty = False
                CType(tb, TELTANORMoneyTextBoxControl).DisplayDollarSign = False
                CType(tb, TELTANORMoneyTextBoxControl).DisplayCommas = False
                CType(tb, TELTANORMoneyTextBoxControl).MoneyPrecision = 2
                CType(tb, TELTANORMoneyTextBoxControl).MaxAmount = 999999999.99
                CType(tb, TELTANORMoneyTextBoxControl).AllowNegativeNumbers = False
                tb.MaxLength = 12

            Case _GRD_PROJ_AMOUNT

                Dim tb As TELTANORMoneyTextBoxEditingControl = TryCast(e.Control, TELTANORMoneyTextBoxEditingControl)
                CType(tb, TELTANORMoneyTextBoxControl).DisplayZeroWhenEmpty = False
                CType(tb, TELTANORMoneyTextBoxControl).DisplayDollarSign = False
                CType(tb, TELTANORMoneyTextBoxControl).DisplayCommas = False

                ' Projection amounts follow the same percent or dollar rules as base amounts,
                ' chosen by the row's projection type.
                If qgrdBenefitRates.Item(_GRD_PROJ_TYPE, qgrdBenefitRates.CurrentCell.RowIndex).Value.ToString = "P" Then
                    CType(tb, TELTANORMoneyTextBoxControl).MoneyPrecision = 4
                    CType(tb, TELTANORMoneyTextBoxControl).MaxAmount = 100.0
                Else
                    CType(tb, TELTANORMoneyTextBoxControl).MoneyPrecision = 2
                    CType(tb, TELTANORMoneyTextBoxControl).MaxAmount = 99999.99
                End If
                CType(tb, TELTANORMoneyTextBoxControl).AllowNegativeNumbers = False
                tb.MaxLength = 8
            Case Else

        End Select

    End Sub
    ''' <summary>
    ''' After a load, applies the limit-lock rule from CellValidated to every row that has a name: P
    ''' rows keep an editable limit, and other rows get a locked limit of 0.00. Rows without a name
    ''' are left as they are.
    ''' </summary>
    Private Sub EnableDisableCell()
        With qgrdBenefitRates
            For y = 0 To .RowCount - 1
                If .Item(_GRD_NAME, y).Value IsNot Nothing AndAlso .Item(_GRD_NAME, y).Value.ToString <> "" Then
                    Dim strType As String = .Item(_GRD_BASE_TYPE, y).Value.ToString
                    Select Case strType
                        Case "P"
                            .Item(_GRD_LIMIT_AMOUNT, y).ReadOnly = False
                        Case Else
                            .Item(_GRD_LIMIT_AMOUNT, y).ReadOnly = True
                            .Item(_GRD_LIMIT_AMOUNT, y).Value = "0.00"
                    End Select
                End If

            Next
        End With
    End Sub
#End Region

End Class
