' Maintains the California SUI rate tables of the user's district and fiscal year. Each table is
' identified by its effective date and holds a rate, a maximum taxable wage and a comment.
' LoadSiblings fills qddSiblings from the main form's grid, newest date first. Picking an entry
' runs LoadRecord, then GetSUI05Tables, then the txsui05 setter, which fetches the table from the
' server and shows it. The Mode property switches between Inspect, Change and Add, and leaving an
' edit mode asks before dropping unsaved changes. Save-and-stay sends the screen back through
' UpdateSUI05Table or AddSUI05Table, and the result is reported to the main form.
Imports TELTANORSystem.ConstantsAndStructures.TELTANORStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Controls.SharedClasses
Imports TELTANORSystem.GUI.Controls.TELTANORTextBox
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.LanguageExtensions
Imports System.Windows.Forms

Imports System.Text

Partial Public Class frmTT07MF
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Upper bound for the maximum taxable wage. Written with commas it is ten characters, the
    ''' MaxLength of qmbTxsui05GrossMax.
    ''' </summary>
    Const MAX_GROSSMAX As Double = 999999.99
    ''' <summary>
    ''' Upper bound for the stored rate, which is held as a fraction. VerifyTaxTable therefore
    ''' accepts up to 99.9999 on screen, where the rate is shown as a percent.
    ''' </summary>
    Const MAX_RATE1 As Double = 0.999999
    Const MAX_RATE2 As Double = 0.999999
    Const MAX_RATE3 As Double = 0.999999

    Dim zerodate As Date = TELTANORDateTimePicker2.ZERO_DATE            'set default date value
    ''' <summary>
    ''' The empty date that initTT07Structure gives a blank table for its audit and effective dates.
    ''' </summary>
    Dim nulldate As Date = Nothing

    ''' <summary>
    ''' The table last loaded or built for the screen. CheckDirties compares the fields against it,
    ''' and SetFormMode and ClearForm read its effective date.
    ''' </summary>
    Private _txsui05 As TXSUI05

    'screen level variables
    Private _MasterFile As CMasterfile 'A completed masterfile object
    Private _SSManager As TELTANORStatusStripManager
    Private _Mode As DATA_FORM_MODE 'initial form mode
    Private _InitialRow As Integer  'The row of archonline to load

    Private _CalledGetRecord As Boolean
    Private _MySetup As Boolean
    ''' <summary>
    ''' When set, an Add starts from a blank table instead of the row chosen in the main grid, so
    ''' LoadSiblings does not select or load a record.
    ''' </summary>
    Private _ModeAddNoPreload As Boolean
    Private _Dirty As Boolean
    Private _MyTitle As String
    ''' <summary>
    ''' Header is "Name (SecurityID)" of the master file and DistStr is the district name; both are
    ''' built in the MasterFile setter and reused by the Paint handler for the caption.
    ''' </summary>
    Private Header As String = ""
    Private DistStr As String = ""
    Private _MyDefaultTitle As String = "Payroll Tax Rate Maintenance - California State Unemployment Insurance (TT07)"
    Private _FormIsClosing As Boolean
    ''' <summary>
    ''' While True, selection changes of qddSiblings made by code (during an Add or a list removal)
    ''' do not reload the record.
    ''' </summary>
    Private _IgnoreQddSiblingsChange As Boolean
    ''' <summary>
    ''' Set by a successful save and cleared by any edit that leaves the form dirty. The Mode setter
    ''' and SaveAndReturn_Click read it to decide whether to prompt or close.
    ''' </summary>
    Private _SaveSuceeded As Boolean
    ''' <summary>
    ''' Permissions copied from the main form by SetSecurity; EnableControls only offers Add, Change
    ''' and Delete in Inspect mode when these allow it.
    ''' </summary>
    Private _CanChange As Boolean
    Private _CanAdd As Boolean
    Private _CanDelete As Boolean
    ''' <summary>
    ''' Keeps LoadSiblings from opening the add dialog more than once per Mode assignment; the Mode
    ''' setter resets it.
    ''' </summary>
    Private _AddedOnLoad As Boolean
    ''' <summary>
    ''' True while GetSUI05Tables waits on the server. LoadSiblings waits for it to clear, and the
    ''' siblings list ignores keys and selections until then.
    ''' </summary>
    Private _GettingTT07Tables As Boolean

    Public Sub New()
        'This call is required by the designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        SetUpStatusStrips()
        SetupIcons()
        ' Sets the field directly rather than through Mode, so no dirty check or SetFormMode runs
        ' during construction.
        _Mode = DATA_FORM_MODE.InspectMode
    End Sub

    Public Sub New(ByVal datamode As DATA_FORM_MODE)
        Me.New()
        ' Goes through the property, so SetFormMode sets the toolbar, menus and editability for
        ' the requested mode.
        Mode = datamode
    End Sub

    ''' <summary>
    ''' Shows the text in this form's status strip; before the strip manager exists it does nothing,
    ''' and display errors are swallowed.
    ''' </summary>
    Public Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            If _SSManager Is Nothing Then Exit Sub
            _SSManager.setStatusMessage(pstrMessage)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord

    End Sub

    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(ByVal Value As Integer)
            _InitialRow = Value
        End Set
    End Property

    ''' <summary>
    ''' Rebuilds the list of tables from the main form's siblings and selects the one for
    ''' InitialRow, unless ModeAddNoPreload is set. In Add mode it then opens the add dialog once.
    ''' With pblnReload the old entries are cleared first; otherwise new entries are inserted ahead
    ''' of the existing ones.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        If _FormIsClosing Then Exit Sub

        Dim selsib As String = ""
        Try
            If Not ModeAddNoPreload Then
                ' Columns 0 and 1 of the main grid row hold the effective date and description.
                ' They are joined with " : " in the same form as the list entries, so
                ' SelectItemByString can find the entry.
                Dim effdate As String = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, InitialRow).ToString().Trim()
                Dim desc As String = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, InitialRow).ToString().Trim()

                If IsDate(effdate) Then effdate = FormatTELTANORDate(CDate(effdate))
                selsib = effdate & " : " & desc
            End If
        Catch ex As Exception
        End Try

        ' Each sibling string carries the date in its first 30 characters and the description from
        ' character 31 on, as the loop below reads them.
        Dim x() As String = EntryPoint._mainForm.GetAllSiblings(0, 1, -1)

        Dim qdd As TELTANORComboBox = qddSiblings
        If pblnReload Then qdd.Clear()

        Dim yrSort As New SortedDictionary(Of Date, String)

        'This code was added to sort the dates in the combobox in descending order
        'As a workaround, we sort a dictionary by date (datetime keys) of all items
        'being entered into the combobox.  When, we're done, we go through the
        'dictionary (which will be in date order) and enter the items with the
        'most recent one first.
        For i As Integer = 0 To UBound(x)
            ' Entries whose first 30 characters are not a date are left out of the list.
            If IsDate(Trim(Mid(x(i), 1, 30))) Then
                yrSort.Add(CDate(Trim(Mid(x(i), 1, 30))), Trim(Mid(x(i), 31)))
            End If
        Next

        For Each yr As Date In yrSort.Keys
            Dim yrItems As String
            yrItems = yrSort(yr)
            Dim q As New TELTANORListItem(FormatTELTANORDate(yr) & " : " & yrItems.ToString())
            ' The dictionary yields dates in ascending order; inserting each one at index 0 leaves
            ' the newest date at the top.
            qdd.Items.Insert(0, q)
        Next

        SetSiblingsLabel()

        If Not ModeAddNoPreload Then
            SelectItemByString(qddSiblings, selsib, True, True, -1)
            If qddSiblings.Items.Count > 0 Then
                If qddSiblings.SelectedIndex >= 0 Then
                    LoadRecord()
                End If
            End If
        End If


        Select Case Mode
            Case DATA_FORM_MODE.AddMode
                ' A blank table is used as the starting point when no record was preloaded.
                If ModeAddNoPreload Then initTT07Structure(_txsui05)
                ' The selection changes made while the add dialog runs must not load a record over
                ' the one being added.
                _IgnoreQddSiblingsChange = True
                If Not _AddedOnLoad Then
                    _AddedOnLoad = True
                    ' Wait for a running GetSUI05Tables call to clear _GettingTT07Tables before
                    ' the dialog opens, pumping messages so the form keeps responding.
                    While _GettingTT07Tables
                        Application.DoEvents()
                    End While
                    AddTT07()
                End If
                ' The dialog's handlers may have returned the form to Inspect mode; only a form
                ' still adding has its selection cleared.
                If Mode = DATA_FORM_MODE.AddMode Then
                    qdd.SelectedIndex = -1
                End If
                _IgnoreQddSiblingsChange = False
            Case DATA_FORM_MODE.InspectMode
            Case DATA_FORM_MODE.ChangeMode
        End Select
        qdd = Nothing
    End Sub

    ''' <summary>
    ''' Shows the count of tables, skipping a leading blank entry. For example, items {"", A, B}
    ''' give start 1 and "2 records", and a single real item gives "1 record".
    ''' </summary>
    Private Sub SetSiblingsLabel()
        Dim oMsg As String = "s"
        Dim start As Integer

        If qddSiblings.Items.Count >= 1 AndAlso qddSiblings.Items(0).ToString().Trim() = "" Then start = 1

        If qddSiblings.Items.Count - start = 1 Then oMsg = ""

        qlSiblings.Text = (qddSiblings.Items.Count - start).ToString() & " record" & oMsg
    End Sub

    ''' <summary>
    ''' Setting the master file clears the screen, builds the caption from the file's name and
    ''' security id with the district name, and then takes the permissions from the main form.
    ''' </summary>
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal Value As CMasterfile)
            ClearForm()
            _MasterFile = Value
            Header = Value.Name.Trim & " (" & Value.SecurityID.Trim & ")"
            DistStr = GetDistrictName()
            SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS")
            ' Title is taken after SetupFormCaption so that the dirty marker is added to the full
            ' caption.
            Title = Me.Text
            SetSecurity()
        End Set
    End Property

    ''' <summary>
    ''' Any mode change resets _AddedOnLoad, so the next Add may open the dialog again. Going from
    ''' Change or Add to Inspect re-checks the screen against the loaded table. If it is dirty and
    ''' not saved, answering Yes keeps the old mode and the edits.
    ''' </summary>
    Friend Property Mode() As DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal datamode As DATA_FORM_MODE)
            _AddedOnLoad = False
            If _Mode <> DATA_FORM_MODE.InspectMode AndAlso datamode = DATA_FORM_MODE.InspectMode Then
                'in change mode, so check to see if there are any dirty values
                CheckDirties()
                If Dirty AndAlso Not _SaveSuceeded Then
                    If MessageBox.Show("The data on this form has been changed." & ControlChars.NewLine & "Do you wish to return and save your changes?", "Confirm Cancel Changes", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        Exit Property
                    End If
                End If
            End If
            _Mode = datamode
            SetFormMode(datamode)
        End Set
    End Property

    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return _ModeAddNoPreload
        End Get
        Set(ByVal Value As Boolean)
            _ModeAddNoPreload = Value
        End Set
    End Property

    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord

    End Sub

    Public Function Save() As Object Implements _IComplicatedMasterFile.Save
        Return Nothing
    End Function

    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata

    End Sub

    ''' <summary>
    ''' Runs the same checks as a save. A failure is shown in a message box, and the status line
    ''' always gets the message with line breaks turned into ".  ", which is empty on success.
    ''' </summary>
    Public Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        'Returns boolean. True = Verify Successful. False = Verify Failed.
        Verify = VerifyTaxTable(msg)
        If Verify = False Then
            MessageBox.Show(msg)
        End If
        DisplayMessage(Replace(msg, ControlChars.NewLine, ".  "))
    End Function

    Private WithEvents _frmAddTT07 As frmAddTT07

    Private WithEvents _frmDeleteSUI05Table As frmDeleteTT07

    ''' <summary>
    ''' Marks the caption with " *" while dirty and restores Title when clean. While _MySetup is
    ''' set, assignments are ignored.
    ''' </summary>
    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal Value As Boolean)
            If Not _MySetup Then
                _Dirty = Value
                If _Dirty Then
                    'add a * to the title
                    If Strings.Right(Me.Text, 2) <> " *" Then Me.Text = Title & " *"
                Else
                    Me.Text = Title
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' An empty or unset title falls back to the default TT07 title. Setting it re-applies the
    ''' dirty marker.
    ''' </summary>
    Public Property Title() As String
        Get
            If _MyTitle Is Nothing OrElse _MyTitle.Trim() = "" Then
                _MyTitle = _MyDefaultTitle
            End If
            Return _MyTitle
        End Get
        Set(ByVal Value As String)
            _MyTitle = Value
            If Dirty Then
                Me.Text = _MyTitle & " *"
            Else
                Me.Text = _MyTitle
            End If
        End Set
    End Property

    ''' <summary>
    ''' Assigning a table shows it on screen. A table without a usable effective date clears the
    ''' screen instead of loading, which is how a blank or missing table is displayed.
    ''' </summary>
    Private Property txsui05() As TXSUI05
        Get
            Return _txsui05
        End Get
        Set(ByVal value As TXSUI05)
            _txsui05 = value
            If Not IsDate(_txsui05.Txsui05EffDate) OrElse isZeroDate(_txsui05.Txsui05EffDate) Then
                ClearForm()
            Else
                'display the rate info from the selected sui05 table
                LoadSUI05Tables()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Fetches the table for the date in the date picker, using the CCYYMMDD date string, and shows
    ''' it through the txsui05 setter. _GettingTT07Tables is held True only for the length of the
    ''' server call. A blank or zero date leaves the current table as it is.
    ''' </summary>
    Private Sub GetSUI05Tables()
        Dim sui05tbl As TXSUI05
        Dim EffDate As Date = qdpTxsui05EffDate.DateOnScreen
        If IsDate(EffDate) AndAlso Not isZeroDate(EffDate) Then
            Dim cd As String = getCCYYMMDDStringFromDate(EffDate)

            ' TextBox1 is a diagnostic box shown only when the main form's hidden panel is
            ' visible; it names the last server call.
            TextBox1.Text = "GetSUI05Tables()"
            _GettingTT07Tables = True
            sui05tbl = GlobalServerCalls.CallForTXSUI05Table(TELTANORClass.UserDiNo, TELTANORClass.UserYear, cd)
            txsui05 = sui05tbl
            _GettingTT07Tables = False
        End If
    End Sub

    ''' <summary>
    ''' Sends the screen's values as a change to the table of the picked effective date. The date
    ''' and the value checks are done before anything is sent.
    ''' </summary>
    Private Sub UpdateSUI05Table()
        Dim sui05tbl As TXSUI05 = FillSUI05Table()

        Dim EffDate As Date = qdpTxsui05EffDate.DateOnScreen
        Dim cd As String
        If IsDate(EffDate) AndAlso Not isZeroDate(EffDate) Then
            cd = getCCYYMMDDStringFromDate(EffDate)
        Else
            MessageBox.Show("Please enter an effective date.", "Change Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim msg As String = ""
        If Not VerifyTaxTable(msg) Then
            MessageBox.Show(msg, "Save")
            DisplayMessage(Replace(msg, ControlChars.NewLine, ".  "))
            Exit Sub
        End If

        TextBox1.Text = "UpdateSUI05Table()"
        ' The two flags select update rather than add; AddSUI05Table passes them the other way
        ' round.
        Dim rtn As String = GlobalServerCalls.CallForTXSUI05Table_UpdateAdd(TELTANORClass.UserDiNo, TELTANORClass.UserYear, cd, sui05tbl, False, True)

        ' "03" is success and "04" is a failure described in _LastErrorInfo. Any other reply shows
        ' no message and leaves _SaveSuceeded as it was.
        If rtn = "03" Then  'Success Code
            DisplayMessage("Save Succeeded!")
            MessageBox.Show("Save Succeeded!", "UpdateSUI05Table")
            _SaveSuceeded = True
        ElseIf rtn = "04" Then
            DisplayMessage(Replace(GlobalServerCalls._LastErrorInfo, ControlChars.NewLine, ""))
            MessageBox.Show(GlobalServerCalls._LastErrorInfo, "Update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _SaveSuceeded = False
        End If
        ' The screen is reloaded from the values that were sent, unless the server returned the
        ' failure code.
        If rtn <> "04" Then txsui05 = sui05tbl
    End Sub

    ''' <summary>
    ''' Adds a new table from the screen. The date must be set, no table may exist on the server for
    ''' it, and the values must pass VerifyTaxTable before the add is sent.
    ''' </summary>
    Private Sub AddSUI05Table()
        Dim sui05tbl As TXSUI05 = FillSUI05Table()

        Dim EffDate As Date = sui05tbl.Txsui05EffDate
        Dim cd As String
        If IsDate(EffDate) AndAlso Not isZeroDate(EffDate) Then
            cd = getCCYYMMDDStringFromDate(EffDate)
        Else
            MessageBox.Show("Please enter an effective date.", "Change Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If DoesTT07Exist(EffDate) Then
            MessageBox.Show("A Tax Table with this Effective Date already exists", "Add Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim msg As String = ""
        If Not VerifyTaxTable(msg) Then
            MessageBox.Show(msg)
            DisplayMessage(Replace(msg, ControlChars.NewLine, ".  "))
            Exit Sub
        End If

        TextBox1.Text = "AddSUI05Table()"
        Dim rtn As String = GlobalServerCalls.CallForTXSUI05Table_UpdateAdd(TELTANORClass.UserDiNo, TELTANORClass.UserYear, cd, sui05tbl, True, False)

        If rtn = "03" Then  'success code
            DisplayMessage("Add Succeeded!")
            MessageBox.Show("Add Succeeded!")
            ' _SaveSuceeded is set before the switch to Inspect so the Mode setter does not ask
            ' about unsaved changes.
            _SaveSuceeded = True
            _txsui05 = sui05tbl
            Mode = DATA_FORM_MODE.InspectMode
            Dim s As String = FormatTELTANORDate(sui05tbl.Txsui05EffDate) & " : " & sui05tbl.Txsui05Comment.Trim
            Dim q As New TELTANORListItem(s)
            qddSiblings.AddItem(q)
            'now reload the qddSiblings and make this the selected (current) one
            SetSiblingsLabel()
            SelectItemByString(qddSiblings, s, True, True, -1)
            ' LoadRecord fetches the new table back from the server, so the screen shows what was
            ' stored.
            LoadRecord()

            ' The main form receives the formatted effective date as the code of the added record.
            EntryPoint._mainForm.MFAdded(MasterFile.Key, FormatTELTANORDate(sui05tbl.Txsui05EffDate), 0)
        ElseIf rtn = "04" Then
            DisplayMessage(Replace(GlobalServerCalls._LastErrorInfo, ControlChars.NewLine, ""))
            MessageBox.Show(GlobalServerCalls._LastErrorInfo, "Add failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _SaveSuceeded = False
        End If
    End Sub

    ''' <summary>
    ''' Copies the current table onto the screen. The record dump goes to TextBox1 first. Any error
    ''' while filling the controls is swallowed and leaves them partly filled.
    ''' </summary>
    Private Sub LoadSUI05Tables()
        Try
            'save record string in the text box
            LoadSUI05tablesToTextBox()
            'display all data values on respective fields
            Dim s05 As TXSUI05 = txsui05
            'populate the "comment" text box
            qtbTxsui05Comment.Text = s05.Txsui05Comment

            qdpTxsui05EffDate.Value = s05.Txsui05EffDate
            qlTxsui05EffDate.Text = FormatTELTANORDate(s05.Txsui05EffDate)

            ' The stored fraction is shown as a percent; for example a stored 0.034 shows as 3.4,
            ' and FillSUI05Table divides by 100 on the way back.
            qmbTxsui05Rate.ClipText = (CDec(s05.Txsui05Rate) * 100).ToString

            'check gross max
            If (s05.Txsui05GrossMax < 0 Or s05.Txsui05GrossMax > MAX_GROSSMAX) Then
                'Invalid limit
                _txsui05.Txsui05GrossMax = 0
                ' An out-of-range stored maximum is kept in _txsui05 and shown as zero.
                ' CheckDirties then compares against zero, and a save writes zero unless the user
                ' enters a value.
                qmbTxsui05GrossMax.ClipText = "0"
            Else
                'valid limit
                qmbTxsui05GrossMax.ClipText = (s05.Txsui05GrossMax.ToString)
            End If
            s05 = Nothing
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes each field of the table as "name = value" on its own line, for the diagnostic box.
    ''' </summary>
    Private Sub LoadSUI05tablesToTextBox()
        Dim s As New StringBuilder

        s.AppendLine("Txsui05AuditDate = " & FormatTELTANORDate(txsui05.Txsui05AuditDate))
        s.AppendLine("Txsui05AuditId = " & txsui05.Txsui05AuditId)
        s.AppendLine("Txsui05Comment = " & txsui05.Txsui05Comment)
        s.AppendLine("Txsui05EffDate = " & FormatTELTANORDate(txsui05.Txsui05EffDate))
        s.AppendLine("Txsui05Rate = " & txsui05.Txsui05Rate.ToString)
        s.AppendLine("Txsui05GrossMax = " & txsui05.Txsui05GrossMax.ToString)

        TextBox1.Text = s.ToString()
    End Sub

    ''' <summary>
    ''' Creates the status strip manager that DisplayMessage and SetFormMode use; it starts in
    ''' Inspect mode.
    ''' </summary>
    Private Sub SetUpStatusStrips()
        If _FormIsClosing Then Exit Sub

        'set up the status strips
        _SSManager = New TELTANORStatusStripManager(Me, TELTANORStatusStripMode.modeMainLevelWithContext, DATA_FORM_MODE.InspectMode)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORStatusStripMode.modeMainLevelWithContext, DATA_FORM_MODE.InspectMode)
        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = ModeString(DATA_FORM_MODE.InspectMode)
    End Sub

    Private Sub SetupIcons()
        If _FormIsClosing Then Exit Sub
        'set up the icons in the menus, toolbar, and on the form
        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")

        mnuFile_Exit.Image = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap

        tsbSaveandReturn.Image = TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap
        tsbSaveandReturn.ToolTipText = "Save All and Return [F2]"
        mnuOptions_SaveAndReturn.Image = TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap

        tsbSaveandStay.Image = TELTANORGlobal.GetTELTANORIcon("icoFLOPPY24").ToBitmap
        tsbSaveandStay.ToolTipText = "Save All and Stay [F9]"
        mnuOptions_SaveAndStay.Image = TELTANORGlobal.GetTELTANORIcon("icoFLOPPY24").ToBitmap

        tsbAdd.Image = TELTANORGlobal.GetTELTANORIcon("icoCREATE24").ToBitmap
        tsbAdd.ToolTipText = "Add New Tax Table [Ctrl+F6]"
        mnuOptions_Add.Image = TELTANORGlobal.GetTELTANORIcon("icoCREATE24").ToBitmap

        tsbDelete.ToolTipText = "Delete [Ctrl+F8]"
        tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        mnuOptions_Delete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap

        tsbChange.ToolTipText = "Change [Ctrl+F9]"
        tsbChange.Image = TELTANORGlobal.GetTELTANORIcon("icoUP24").ToBitmap
        mnuOptions_Change.Image = TELTANORGlobal.GetTELTANORIcon("icoUP24").ToBitmap

        tsbInspect.ToolTipText = "Inspect [Ctrl+F5]"
        tsbInspect.Image = TELTANORGlobal.GetTELTANORIcon("icoSEARCH224").ToBitmap
        mnuOptions_Inspect.Image = TELTANORGlobal.GetTELTANORIcon("icoSEARCH224").ToBitmap

        tsbClearForm.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClearForm.ToolTipText = "Clear Form [Ctrl+F1]"
        mnuOptions_ClearForm.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap

        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        mnuOptions_PrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap

        tsbInstaprint.Image = TELTANORGlobal.GetTELTANORIcon("icoWRITE24").ToBitmap
        tsbInstaprint.ToolTipText = "InstaPrint [Ctrl + F11]"
        mnuOptions_Instaprint.Image = TELTANORGlobal.GetTELTANORIcon("icoWRITE24").ToBitmap
    End Sub

    ''' <summary>
    ''' Shows the mode in the status strip and enables the controls for it. In Inspect mode it also
    ''' clears the dirty flag and brings the list and screen back in line with the table held in
    ''' txsui05.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        If _FormIsClosing Then Exit Sub

        _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        If datamode = DATA_FORM_MODE.InspectMode Then Dirty = False
        EnableControls(datamode)
        If datamode = DATA_FORM_MODE.InspectMode Then
            If IsDate(txsui05.Txsui05EffDate) AndAlso Not isZeroDate(txsui05.Txsui05EffDate) Then
                'A valid effective date exists in the file
                If Not qddSiblings.Text.StartsWith(FormatTELTANORDate(txsui05.Txsui05EffDate) & " : ") Then
                    'The current combobox entry doesn't match the valid effective date we have
                    'So set the combobox one to match
                    SelectItemByString(qddSiblings, FormatTELTANORDate(txsui05.Txsui05EffDate) & " : ", True, True, -1)
                End If
                If qddSiblings.Text.StartsWith(FormatTELTANORDate(txsui05.Txsui05EffDate) & " : ") Then
                    'Combobox has been set to the wanted effective date.  So load the record
                    'for this (i.e. display this record in the Inspect state on the screen)
                    'This assures that the record is loaded and displayed in the event that the
                    'Mode property kicked out because the user decided to "stay"
                    LoadSUI05Tables()
                End If
            Else
                'the effective date is blank.  Therefore screen is empty because
                'the effective date has been changed but not yet saved
                ClearForm()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Edit modes disable Add, Change, Delete and list navigation and enable Save and Clear.
    ''' Inspect does the reverse, within the permissions. Each menu item then follows its toolbar
    ''' button, and the three value fields are editable only outside Inspect.
    ''' </summary>
    Private Sub EnableControls(ByVal datamode As DATA_FORM_MODE)
        If _FormIsClosing Then Exit Sub

        Try
            Select Case datamode
                Case DATA_FORM_MODE.AddMode
                    tsbAdd.Enabled = False
                    tsbChange.Enabled = False
                    tsbClearForm.Enabled = True
                    tsbDelete.Enabled = False
                    tsbInspect.Enabled = True
                    tsbSaveandReturn.Enabled = True
                    tsbSaveandStay.Enabled = True
                    qddSiblings.Editable = False

                Case DATA_FORM_MODE.ChangeMode
                    tsbAdd.Enabled = False
                    tsbChange.Enabled = False
                    tsbClearForm.Enabled = True
                    tsbDelete.Enabled = False
                    tsbInspect.Enabled = True
                    tsbSaveandReturn.Enabled = True
                    tsbSaveandStay.Enabled = True
                    qddSiblings.Editable = False

                Case DATA_FORM_MODE.InspectMode
                    tsbAdd.Enabled = _CanAdd
                    tsbChange.Enabled = _CanChange
                    tsbClearForm.Enabled = False
                    tsbDelete.Enabled = _CanDelete
                    tsbInspect.Enabled = False
                    tsbSaveandReturn.Enabled = False
                    tsbSaveandStay.Enabled = False
                    qddSiblings.Editable = True
            End Select
            mnuOptions_Add.Enabled = tsbAdd.Enabled
            mnuOptions_Change.Enabled = tsbChange.Enabled
            mnuOptions_ClearForm.Enabled = tsbClearForm.Enabled
            mnuOptions_Delete.Enabled = tsbDelete.Enabled
            mnuOptions_Inspect.Enabled = tsbInspect.Enabled
            mnuOptions_SaveAndReturn.Enabled = tsbSaveandReturn.Enabled
            mnuOptions_SaveAndStay.Enabled = tsbSaveandStay.Enabled

            Dim editable As Boolean = (datamode <> DATA_FORM_MODE.InspectMode)
            qtbTxsui05Comment.Editable = editable
            qmbTxsui05GrossMax.Editable = editable
            qmbTxsui05Rate.Editable = editable
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Blanks the comment and sets the rate and maximum to zero. The effective date is kept when
    ''' the loaded table has one, so a cleared form still shows which table it belongs to.
    ''' </summary>
    Private Sub ClearForm()
        qtbTxsui05Comment.Text = ""
        If isZeroDate(txsui05.Txsui05EffDate) Then 'effdate is 0
            qdpTxsui05EffDate.ClearDate()
            qlTxsui05EffDate.Text = ""
        Else
            qdpTxsui05EffDate.Value = txsui05.Txsui05EffDate
            qlTxsui05EffDate.Text = FormatTELTANORDate(txsui05.Txsui05EffDate)
        End If
        qmbTxsui05GrossMax.ClipText = "0"
        qmbTxsui05Rate.ClipText = "0"
    End Sub

    ''' <summary>
    ''' Builds a table from the screen. Prefixing "0" makes an empty box read as zero, and the rate
    ''' is turned back from percent to fraction. For example, 3.4 becomes 0.034.
    ''' </summary>
    Private Function FillSUI05Table() As TXSUI05
        Dim s05 As New TXSUI05
        initTT07Structure(s05)
        'fill in various values
        s05.Txsui05AuditId = ""
        s05.Txsui05Comment = qtbTxsui05Comment.Text.Trim
        s05.Txsui05EffDate = qdpTxsui05EffDate.DateOnScreen
        s05.Txsui05GrossMax = CDbl(CDec("0" & qmbTxsui05GrossMax.Text))
        s05.Txsui05Rate = CDec("0" & qmbTxsui05Rate.Text) / 100

        Return s05
    End Function

    ''' <summary>
    ''' Asks the server for a table at that date. A reply with a non-zero effective date means one
    ''' already exists.
    ''' </summary>
    Private Function DoesTT07Exist(ByVal EffDate As Date) As Boolean
        Dim ret As Boolean 'default to false
        Dim s05 As TXSUI05 = GlobalServerCalls.CallForTXSUI05Table(TELTANORClass.UserDiNo, TELTANORClass.UserYear, getCCYYMMDDStringFromDate(EffDate))
        If Not isZeroDate(s05.Txsui05EffDate) Then
            ret = True 'Already a TT07 with this effective date
        Else
            ret = False 'TT07 does not exist
        End If
        s05 = Nothing

        Return ret
    End Function

    ''' <summary>
    ''' The user may change, add or delete when the matching main-form menu is enabled. A visible
    ''' hidden panel on the main form grants all three.
    ''' </summary>
    Private Sub SetSecurity()
        _CanChange = EntryPoint._mainForm.tsmChange.Enabled Or EntryPoint._mainForm.pnlHidden.Visible
        _CanAdd = EntryPoint._mainForm.tsmAddNewDownloadDefinition.Enabled Or EntryPoint._mainForm.pnlHidden.Visible
        _CanDelete = EntryPoint._mainForm.tsmDelete.Enabled Or EntryPoint._mainForm.pnlHidden.Visible

        tsbChange.Enabled = _CanChange
        tsbAdd.Enabled = _CanAdd
        tsbDelete.Enabled = _CanDelete
    End Sub

    ''' <summary>
    ''' Inspect mode is never dirty and Add mode always is. In Change mode the screen is dirty when
    ''' the loaded table has no date, or when the comment, rate or maximum differs from the loaded
    ''' values. The first difference found decides.
    ''' </summary>
    Private Sub CheckDirties()
        If Mode = DATA_FORM_MODE.InspectMode Then
            'not in change mode, so should be cleared
            If Dirty Then
                Dirty = False
            End If
        ElseIf Mode = DATA_FORM_MODE.AddMode Then
            ' A table being added has not been stored yet, so closing or leaving Add mode always
            ' asks.
            Dirty = True
        Else
            If isZeroDate(txsui05.Txsui05EffDate) Then
                Dirty = True : Exit Sub
            End If
            If qtbTxsui05Comment.Text.Trim() <> txsui05.Txsui05Comment.Trim() Then
                Dirty = True : Exit Sub
            End If
            ' Uses the same conversion as FillSUI05Table, so an unchanged screen compares equal to
            ' the loaded record.
            If CDec("0" & qmbTxsui05Rate.Text) / 100 <> CDec(txsui05.Txsui05Rate) Then
                Dirty = True : Exit Sub
            End If
            If CDbl(CDec("0" & qmbTxsui05GrossMax.Text)) <> txsui05.Txsui05GrossMax Then
                Dirty = True : Exit Sub
            End If
            Dirty = False
        End If
    End Sub

    ''' <summary>
    ''' Resets every field to empty text, zero or the empty date, giving the blank starting table
    ''' for an add.
    ''' </summary>
    Private Sub initTT07Structure(ByRef TT07 As TXSUI05)
        TT07.Txsui05AuditDate = nulldate
        TT07.Txsui05AuditId = ""
        TT07.Txsui05Comment = ""
        TT07.Txsui05EffDate = nulldate
        TT07.Txsui05GrossMax = 0
        TT07.Txsui05Rate = CDbl(0)
    End Sub

    ''' <summary>
    ''' Collects one line per problem and returns True only when none was found. For example, a rate
    ''' of 120 on screen becomes 1.2, which is above MAX_RATE1 and reported out of range.
    ''' </summary>
    Private Function VerifyTaxTable(ByRef msg As String) As Boolean
        Dim sb As New StringBuilder
        Dim sui05tbl As TXSUI05 = FillSUI05Table()
        If isZeroDate(sui05tbl.Txsui05EffDate) Then
            sb.Append("An effective date must be entered" & ControlChars.NewLine)
        End If
        If (CDbl(sui05tbl.Txsui05Rate) < 0 Or CDbl(sui05tbl.Txsui05Rate) > MAX_RATE1) Then
            'Invalid State SUI Rate
            sb.Append("'SUI rate' is out of range" & ControlChars.NewLine)
        End If
        If (sui05tbl.Txsui05GrossMax < 0 Or sui05tbl.Txsui05GrossMax > MAX_GROSSMAX) Then
            'Invalid limit
            sb.Append("'Maximum wages subject to SUI' is out of range" & ControlChars.NewLine)
        End If
        msg = sb.ToString
        VerifyTaxTable = sb.Length = 0
    End Function

    Private Sub Inspect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbInspect.Click, mnuOptions_Inspect.Click
        Mode = DATA_FORM_MODE.InspectMode
    End Sub

    Private Sub Change_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbChange.Click, mnuOptions_Change.Click
        Mode = DATA_FORM_MODE.ChangeMode
    End Sub

    ''' <summary>
    ''' The mode is set before the dialog opens, so the toolbar and fields are in Add state while it
    ''' is shown.
    ''' </summary>
    Private Sub tsbAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAdd.Click, mnuOptions_Add.Click
        Mode = DATA_FORM_MODE.AddMode
        AddTT07()
    End Sub

    ''' <summary>
    ''' Typing into the list opens it instead of editing the text. Navigation, function and modifier
    ''' keys pass through, and keys are swallowed while a table is being fetched.
    ''' </summary>
    Private Sub qddSiblings_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles qddSiblings.KeyDown
        With qddSiblings
            If (.DroppedDown OrElse e.Alt) Or e.Control Then Exit Sub  'leave if the list is open or the key was hit with alt or ctrl

            If e.KeyCode <> Keys.Tab AndAlso e.KeyCode <> Keys.Escape AndAlso
                    e.KeyCode <> Keys.Execute AndAlso e.KeyCode <> Keys.Return AndAlso Not IsKeyFunctionKey(e.KeyCode) Then
                If _GettingTT07Tables Then
                    e.Handled = True
                    Exit Sub
                End If
                'other keys not going to show
                .DroppedDown = True
                e.Handled = True
            End If
        End With
    End Sub

    Private Sub qddSiblings_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles qddSiblings.SelectionChangeCommitted
        ' Only a selection made by the user in Inspect mode loads a table, and not while another
        ' fetch is running.
        If Not _IgnoreQddSiblingsChange AndAlso Not _GettingTT07Tables AndAlso Mode = DATA_FORM_MODE.InspectMode Then LoadRecord()
    End Sub

    ''' <summary>
    ''' Reads the date in front of " : " in the selected entry and fetches that table. With a
    ''' ten-character date, InStr returns 11, so Left keeps the trailing space, which Trim removes.
    ''' Text with no date blanks the screen and the date.
    ''' </summary>
    Private Sub LoadRecord()
        Dim effdate As String = Strings.Left(qddSiblings.Text, InStr(qddSiblings.Text, " : ")).Trim()

        If Not IsDate(effdate) Then
            ClearForm()
            SetSiblingsLabel()

            qdpTxsui05EffDate.ClearDate()
            qlTxsui05EffDate.Text = ""

            Exit Sub
        End If

        Dim en As Date = CDate(effdate)

        qdpTxsui05EffDate.Value = en
        qlTxsui05EffDate.Text = FormatTELTANORDate(en)

        GetSUI05Tables()
    End Sub

    ''' <summary>
    ''' Runs the save-and-stay handler and closes only when that handler reports success. The flag
    ''' is cleared first so an earlier success cannot close the form.
    ''' </summary>
    Private Sub SaveAndReturn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSaveandReturn.Click, mnuOptions_SaveAndReturn.Click
        _SaveSuceeded = False
        Me.tsbSaveandStay.PerformClick()
        If _SaveSuceeded Then Me.Close()
    End Sub

    ''' <summary>
    ''' In Inspect mode there is nothing to save and the click does nothing.
    ''' </summary>
    Private Sub SaveAndStay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSaveandStay.Click, mnuOptions_SaveAndStay.Click
        If Mode = DATA_FORM_MODE.ChangeMode Then
            UpdateSUI05Table()
        ElseIf Mode = DATA_FORM_MODE.AddMode Then
            AddSUI05Table()
        End If
    End Sub

    Private Sub Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
        'Call when the menu option is clicked
        Me.Close()
    End Sub

    Private Sub ClearForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbClearForm.Click, mnuOptions_ClearForm.Click
        'Used to clear the current values in the form's display.  Does not affect what is on disk.
        ClearForm()

    End Sub

    Private Sub PrintScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPrintScreen.Click, mnuOptions_PrintScreen.Click
        'Call the print screen function
        PrintForm(Me)
    End Sub

    Private Sub Instaprint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbInstaprint.Click, mnuOptions_Instaprint.Click
        Instaprint()

    End Sub

    ''' <summary>
    ''' Every edit re-checks the screen; once it is dirty, a previous save no longer counts as
    ''' covering the changes.
    ''' </summary>
    Private Sub TextValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles qmbTxsui05GrossMax.TextChanged, qmbTxsui05Rate.TextChanged, qtbTxsui05Comment.TextChanged
        CheckDirties()
        If Dirty Then
            _SaveSuceeded = False
        End If
    End Sub

    ''' <summary>
    ''' The add dialog is created once and reused. It receives the current entry as the original
    ''' table and the list of tables as possible sources, and it is shown modally. Its AddTT07 and
    ''' AddTT07Cancelled events do the rest.
    ''' </summary>
    Private Sub AddTT07()
        If _frmAddTT07 Is Nothing Then _frmAddTT07 = New frmAddTT07()
        With _frmAddTT07
            .OriginalTaxTable = qddSiblings.Text
            .LoadSiblings(qddSiblings.Items, qddSiblings.Text, True)
            .ShowDialog()
        End With
        Me.Focus()
    End Sub

    ''' <summary>
    ''' _Mode is set first so the Mode setter finds the form already in Inspect mode. That skips the
    ''' unsaved-changes prompt, but the setter still runs SetFormMode. The table that was shown
    ''' before the dialog is then selected and reloaded.
    ''' </summary>
    Private Sub _frmAddTT07_AddTT07Cancelled() Handles _frmAddTT07.AddTT07Cancelled
        _Mode = DATA_FORM_MODE.InspectMode
        Mode = DATA_FORM_MODE.InspectMode
        'reload the qdd with the original info being displayed.
        If qddSiblings.Items.Count > 0 Then
            _IgnoreQddSiblingsChange = False
            SelectItemByString(qddSiblings, _frmAddTT07.OriginalTaxTable, True, True, -1)
            LoadRecord()
        End If
    End Sub

    ''' <summary>
    ''' Prepares the screen for a new table from the dialog's date and description. Setting Cancel
    ''' to True reports a refused add back to the dialog. The date must be set and free on the
    ''' server. AddFrom copies the values of the source table named before the ":" in
    ''' SourceTaxTable.
    ''' </summary>
    Private Sub _frmAddTT07_AddTT07(ByVal EffectiveDate As Date, ByVal Description As String, ByVal SourceTaxTable As String, ByVal AddFrom As Boolean, ByRef Cancel As Boolean) Handles _frmAddTT07.AddTT07
        If Not IsDate(EffectiveDate) OrElse isZeroDate(EffectiveDate) Then
            MessageBox.Show("Effective Date must be selected", "Add Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Cancel = True
            Exit Sub
        End If
        Dim tmp As TXSUI05 = GlobalServerCalls.CallForTXSUI05Table(TELTANORClass.UserDiNo, TELTANORClass.UserYear, getCCYYMMDDStringFromDate(EffectiveDate))
        If Not isZeroDate(tmp.Txsui05EffDate) Then
            MessageBox.Show("A Tax Table with this Effective Date already exists", "Add Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Cancel = True
            Exit Sub
        End If
        If AddFrom Then
            'add from an existing tax table
            Dim msg As String = SourceTaxTable
            Dim ps As Integer = InStr(msg, ":")
            If ps > 0 Then
                msg = Strings.Left(msg, ps - 1).Trim
            End If
            If Not IsDate(msg) OrElse isZeroDate(CDate(msg)) Then
                MessageBox.Show("A valid source Tax Table was not provided to add from." & ControlChars.NewLine, "Add from existing Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Cancel = True
                Exit Sub
            End If
            'OK to add from an existing tax table
            Dim mydate As Date = CDate(msg)
            tmp = GlobalServerCalls.CallForTXSUI05Table(TELTANORClass.UserDiNo, TELTANORClass.UserYear, getCCYYMMDDStringFromDate(mydate))
            ' Loading the source table first fills the screen with its values. Its date and
            ' comment are then replaced by the new ones, which is why these assignments come after
            ' it.
            txsui05 = tmp
            _txsui05.Txsui05EffDate = EffectiveDate 'change the eff date to the one entered
            _txsui05.Txsui05Comment = Description 'change the Sui05 comment to the one entered
            qdpTxsui05EffDate.Value = EffectiveDate
            qlTxsui05EffDate.Text = FormatTELTANORDate(EffectiveDate)
            qtbTxsui05Comment.Text = Description
            Dirty = True
        Else
            ' Clears the held table, resets it to blank values, then gives it the new date and
            ' comment. ClearForm shows that date with zero values.
            txsui05 = Nothing
            initTT07Structure(_txsui05)
            _txsui05.Txsui05EffDate = EffectiveDate 'change the eff date to the one entered
            _txsui05.Txsui05Comment = Description 'change the Sui05 comment to the one entered
            ClearForm()
            ' ClearForm blanks the comment, so the description is filled in after it.
            qtbTxsui05Comment.Text = Description
            Dirty = True
        End If
    End Sub

    ''' <summary>
    ''' A new delete dialog is created for each delete. It gets the district, year, master file id
    ''' and the current list, and it is disposed once it closes.
    ''' </summary>
    Private Sub Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuOptions_Delete.Click
        _frmDeleteSUI05Table = New frmDeleteTT07()
        With _frmDeleteSUI05Table
            .Di = TELTANORClass.UserDiNo
            .FY = TELTANORClass.UserYear
            .MFID = MasterFile.SecurityID
            .LoadSiblings(qddSiblings.Items, qddSiblings.Text)
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' A failed delete is shown in both this form's status line and the main form's.
    ''' </summary>
    Private Sub _frmDeleteSUI05Table_DeleteFailed(ByVal msg As String) Handles _frmDeleteSUI05Table.DeleteFailed
        DisplayMessage(msg)
        EntryPoint._mainForm.DisplayStatus(msg)
    End Sub

    ''' <summary>
    ''' The main form is told first, and then this form's list is updated.
    ''' </summary>
    Private Sub _frmDeleteSUI05Table_SUI05Table_Deleted(ByVal DeletedItem As String) Handles _frmDeleteSUI05Table.TXSUI05Table_Deleted
        EntryPoint._mainForm.MFDeleted(MasterFile.Key)
        SUI05Table_Deleted(DeletedItem)
    End Sub

    ''' <summary>
    ''' Deleting the shown table returns the form to Inspect mode, blanks the screen and removes the
    ''' entry. Deleting another table removes only its entry, keeps the current one selected and
    ''' suppresses the change events the removal raises.
    ''' </summary>
    Private Sub SUI05Table_Deleted(ByVal DeletedItem As String)
        Dim curr As String = qddSiblings.Text.Trim()
        If DeletedItem = curr Then
            'Deleted the current one being displayed
            Mode = DATA_FORM_MODE.InspectMode
            txsui05 = Nothing
            ClearForm()
            'Remove the list item
            RemoveListitem(qddSiblings, DeletedItem, "")
        Else
            _IgnoreQddSiblingsChange = True
            'Not the currently displayed one. So leave it unchanged
            Try
                RemoveListitem(qddSiblings, DeletedItem, curr)
            Catch ex As Exception
            End Try
            _IgnoreQddSiblingsChange = False
        End If
        SetSiblingsLabel()
    End Sub

#Region "InstaPrint Functions"

    ''' <summary>
    ''' Uses the user's temp folder when no save location is set, and then shows the header and
    ''' detail text as one InstaPrint page.
    ''' </summary>
    Private Sub Instaprint()
        If inpMain.FileSaveLocation Is Nothing OrElse inpMain.FileSaveLocation.Trim = "" Then inpMain.FileSaveLocation = TELTANORGlobal.TELTANORPathDataQCCUser & "\temp\"

        inpMain.ClearText()
        inpMain.AddLine(InspectDetailString, 0)
        inpMain.ShowInstaPrint(False)
    End Sub

    Private Function InspectDetailString() As String
        Dim s As New StringBuilder
        s.Append(InstaprintHeaderString)
        Dim s1 As String = InstaprintDetailString()
        s.Append(s1)

        Return s.ToString()
    End Function

    ''' <summary>
    ''' Prints the rate as a percent and the maximum, each after its screen label, then two blank
    ''' lines.
    ''' </summary>
    Private Function InstaprintDetailString() As String
        Dim s As New StringBuilder
        Dim tmp As New StringBuilder
        'entry rate
        s.Append(qlTxsui05Rate.Text & " ")
        s.Append(qmbTxsui05Rate.Text)
        s.Append("%")
        tmp.AppendLine(s.ToString)

        'entry gross max
        s = New StringBuilder
        s.Append(qlTxsui05GrossMax.Text & " ")
        s.Append(qmbTxsui05GrossMax.Text)
        tmp.AppendLine(s.ToString)

        tmp.AppendLine()
        s = New StringBuilder
        tmp.AppendLine()
        Return tmp.ToString
    End Function

    ''' <summary>
    ''' Builds the header lines, 93 characters wide. With a two-character district the left part is
    ''' 12 characters. CInt((93 - 28) / 2) is 32, so 20 spaces put the title at column 32. Then 93 -
    ''' 60 - 14 gives 19 spaces before the right-hand name. Any exception, such as a negative pad,
    ''' returns an empty header.
    ''' </summary>
    Private Function InstaprintHeaderString() As String
        Dim stitle As String = ""
        Dim o As New StringBuilder
        Dim s As New StringBuilder
        Dim pad As Integer = 0
        Dim pads As String = ""
        Dim Title As String = "Payroll Tax Rate Maintenance"
        Try
            'First part of the header line
            s.Append("District: ")
            s.Append(TELTANORClass.UserDiNo)
            pad = CInt((93 - Title.Length) / 2) - s.ToString.Length
            pads = pads.PadRight(pad, " "c)
            s.Append(pads)
            s.Append(Title)

            'second part of the header line
            pad = 0
            pads = ""
            pad = 93 - s.ToString.Length - "TELTANOR/OASIS".Length
            pads = pads.PadRight(pad, " "c)
            s.Append(pads)
            s.Append("TELTANOR/OASIS")

            pad = 0
            pads = ""
            o.AppendLine(s.ToString)
            o.AppendLine()

            'Third Line of header
            s = New StringBuilder
            stitle = "SUI05 Table"
            ' Centres the subtitle on 93 columns; for the 11-character "SUI05 Table", 46.5 - 5.5
            ' gives 41 leading spaces.
            pad = CInt(46.5 - (stitle.Length / 2))
            s.Append(Space(pad))
            s.AppendLine(stitle)
            o.AppendLine(s.ToString)
            o.AppendLine()

            'Fourth Line
            s = New StringBuilder
            s.Append("   FY: ")
            s.Append(TELTANORClass.UserYear)
            o.AppendLine(s.ToString)

            'Fifth line
            s = New StringBuilder
            o.AppendLine()
            s.Append("   Effective Date: ")
            If IsDate(qdpTxsui05EffDate.DateOnScreen) AndAlso Not isZeroDate(qdpTxsui05EffDate.DateOnScreen) Then
                s.Append(FormatTELTANORDate(qdpTxsui05EffDate.DateOnScreen))
            End If
            o.AppendLine(s.ToString)

            s = New StringBuilder
            s.Append("   Description   : ")
            s.Append(qtbTxsui05Comment.Text.Trim)
            o.AppendLine(s.ToString)
            o.AppendLine()

        Catch ex As Exception
            Return ""
        End Try

        Return o.ToString
    End Function



#End Region


    ''' <summary>
    ''' Asks before closing a dirty form; answering Yes cancels the close so the changes can be
    ''' saved.
    ''' </summary>
    Private Sub frmTT07MF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            Dim sMsg As String = ""
            CheckDirties()
            If Dirty Then
                If MessageBox.Show("The data on this form has been changed." & ControlChars.NewLine & "Do you wish to return and save your changes?", "Confirm Closing " & sMsg, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    e.Cancel = True
                Else
                    e.Cancel = False
                End If
            Else
                e.Cancel = False
            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub frmTT07MF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The diagnostic text box appears only when the main form's hidden panel is visible.
        TextBox1.Visible = EntryPoint._mainForm.pnlHidden.Visible
    End Sub

    ''' <summary>
    ''' Redraws the caption on each paint with a " *" after the product name while dirty.
    ''' </summary>
    Private Sub frmTT07MF_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If _FormIsClosing Then Exit Sub

        If Dirty Then
            SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS *")
        Else
            SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS")
        End If
    End Sub

End Class
