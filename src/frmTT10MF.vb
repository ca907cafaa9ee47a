' Maintains a single TXCARS record for the user's district and fiscal year: a description plus
' four effective dates, two checked against TT08 records and two against TT09 records. A host form
' drives it through _IComplicatedMasterFile. The Mode property is the hub: it may prompt about
' unsaved edits, then SetFormMode relabels the status strip, sets toolbar, menu and field enables
' through EnableControls, and in ZeroMode reloads the screen from the txcars property. Assigning
' txcars fills or clears the controls, and a Nothing TxcarsComment means no record is loaded.
' Saves read the screen through FillCARSTable, check it with VerifyTaxTable and write through
' CallForTXCARSTable_UpdateAdd, where "03" means success; adds and deletes go through the
' frmAddTT10 and frmDeleteTT10 dialogs and their events, while the list boxes filled by search
' supply dates to copy into the pickers.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Text

Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.TELTANORNetBase

Partial Public Class frmTT10MF

    Implements _IComplicatedMasterFile

#Region ":: class-level properties ..."

    Const MAX_GROSS = 999999.99   'max gross as a number
    Const MAX_RATE = 0.999999     'max rate

    ''' <summary>
    ''' Fallback that ParseDate returns when a list entry has no parseable date; it is taken from
    ''' the date picker control's ZERO_DATE constant.
    ''' </summary>
    Dim zerodate As Date = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
    ''' <summary>
    ''' Nothing assigned to a Date is that type's default value (midnight, January 1 of year 1); it
    ''' blanks the audit and effective dates of a record built by this form.
    ''' </summary>
    Dim nulldate As Date = Nothing

#End Region

#Region ":: class-level variables ..."
    ''' <summary>
    ''' Record currently shown. Assigning through the txcars property also repaints the controls;
    ''' code that writes _txcars directly skips that repaint.
    ''' </summary>
    Private _txcars As TXCARS
    Private _MasterFile As CMasterfile                  'provided by the calling form
    Private _SSManager As TELTANORStatusStripManager         'provides data access mode information on the calling form's statusStrip
    Private _Mode As DATA_FORM_MODE                     'provides current data View / Add / Change / etc.
    Private _InitialRow As Integer                      'row number in datagridview, table, contol, list, etc.
    Private _CalledGetRecord As Boolean
    Private _MySetup As Boolean
    Private _ModeAddNoPreload As Boolean
    Private _Dirty As Boolean                           'true if any change made in the form; False if no change made in the form or when the change is undone
    Private _MyTitle As String
    Private Header As String = ""                       'used in the member form
    Private DistStr As String = ""                      'used on the common forms 

    Private _MyDefaultTitle As String = "Payroll Tax Rate Maintenance - California Retirement Setup (TT10)"

    ''' <summary>
    ''' When True, the status strip, icon, sibling-load, mode, enable and paint routines return at
    ''' once without touching the form.
    ''' </summary>
    Private _FormIsClosing As Boolean
    Private _IgnoreQddSiblingsChange As Boolean
    ''' <summary>
    ''' Read by SaveAndReturn_Click to decide whether to close, and by the Mode setter to skip the
    ''' unsaved-changes prompt after a successful add.
    ''' </summary>
    Private _SaveSuceeded As Boolean        ' Boolean - Set to true once Save has succeeded. 
    ''' <summary>
    ''' Permission flags computed by SetSecurity from the main form's menus; EnableControls applies
    ''' them only in ZeroMode, where they decide whether Change, Add and Delete are offered.
    ''' </summary>
    Private _CanChange As Boolean
    Private _CanAdd As Boolean
    Private _CanDelete As Boolean
    Private _AddedOnLoad As Boolean
    Private _GettingTT10Tables As Boolean
#End Region

#Region ":: class-level events ..."

    ' :: implements _IComplicatedMasterfile Sub DisplayMessage(pstrMessage As String) ::
    Public Sub DisplayMessage(pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        ' Messages are dropped while the status strip manager does not exist yet, and any error it
        ' raises is swallowed, so reporting cannot interrupt the caller.
        Try
            If _SSManager Is Nothing Then Exit Sub
            _SSManager.setStatusMessage(pstrMessage)
        Catch ex As Exception
        End Try
    End Sub

    ' :: implements _IComplicatedMasterfile Sub GetComplicatedMasterFileRecord() ::
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord

    End Sub

    ' :: implements _IComplicatedMasterfile Property InitialRow As Integer ::
    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(ByVal value As Integer)
            _InitialRow = value
        End Set
    End Property

    ' :: implements _IComplicatedMasterfile Sub LoadSiblings(ByRef pstrSibs As String(), Optional pblnReload As Boolean = False) ::
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        ' Chooses the working mode once the host has loaded the form: with a record loaded it
        ' switches to ChangeMode; otherwise it switches to AddMode and opens the add dialog. When
        ' the form is already in AddMode, or in any mode other than the three listed, nothing
        ' happens.
        If _FormIsClosing Then Exit Sub
        Dim TableExists As Boolean = (txcars.TxcarsComment IsNot Nothing)
 
        Select Case Me.Mode
            Case DATA_FORM_MODE.ZeroMode,
                 DATA_FORM_MODE.InspectMode,
                 DATA_FORM_MODE.ChangeMode

                If TableExists Then
                    Mode = DATA_FORM_MODE.ChangeMode
                Else
                    Mode = DATA_FORM_MODE.AddMode
                    AddTT10()
                End If
        End Select

    End Sub

    ' :: Property MasterFile As CMasterfile ::
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal value As CMasterfile)
            _MasterFile = value
            ' Header becomes the master file's trimmed name followed by its trimmed security ID in
            ' parentheses; a name "Rates " with ID "TT10" gives "Rates (TT10)".
            Header = value.Name.Trim & " (" & value.SecurityID.Trim & ")"
            DistStr = GetDistrictName()
            SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS")
            ' Title is captured from the caption that SetupFormCaption has just built, so later
            ' Dirty changes append " *" to that caption rather than to the default title.
            Title = Me.Text
            ' Permissions are recomputed from the main form's menus each time a master file is
            ' assigned.
            SetSecurity()
        End Set
    End Property

    ' :: Property Mode As DATA_FORM_MODE ::
    Friend Property Mode() As DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal value As DATA_FORM_MODE)
            ' _AddedOnLoad is cleared on every mode request, including one the user then abandons
            ' through the prompt below.
            _AddedOnLoad = False

            ' The prompt appears only when leaving a working mode for ZeroMode. _SaveSuceeded
            ' suppresses it after a successful save in Add mode, because there CheckDirties always
            ' reports dirty.
            If (Not _Mode = DATA_FORM_MODE.ZeroMode) AndAlso _
               value = DATA_FORM_MODE.ZeroMode Then
                ' CheckDirties runs while _Mode still holds the outgoing mode, so it applies the
                ' comparison rules of the mode being left.
                CheckDirties()
                If Dirty AndAlso Not (_SaveSuceeded AndAlso _Mode = DATA_FORM_MODE.AddMode) Then
                    Dim MsgResult As DialogResult
                    MsgResult = MessageBox.Show("The data on this form has been changed." & vbNewLine &
                                                "Do you wish to return and save your changes?",
                                                "Confirm Cancel Changes", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If MsgResult = DialogResult.Yes Then
                        ' Answering Yes leaves _Mode and the screen untouched so the user can go
                        ' back and save. Answering No falls through, and SetFormMode reloads the
                        ' stored record, which discards the edits.
                        Exit Property
                    End If
                End If
            End If 'If value = DATA_FORM_MODE.ZeroMode Then

            _Mode = value
            ' Entering any working mode clears the success flag, so a later cancel from that mode
            ' prompts again.
            If value <> DATA_FORM_MODE.ZeroMode Then _SaveSuceeded = False

            SetFormMode(value)
        End Set
    End Property

    ' :: implements _IComplicatedMasterfile Property ModeAddNoPreload As Boolean ::
    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return _ModeAddNoPreload
        End Get
        Set(ByVal value As Boolean)
            _ModeAddNoPreload = value
        End Set
    End Property

    ' :: implements _IComplicatedMasterfile Sub RemoveARecord(ByVal pstrCode As String) ::
    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord

    End Sub

    ' :: implements _IComplicatedMasterfile Function Save() As Object ::
    Public Function Save() As Object Implements _IComplicatedMasterFile.Save

        Return Nothing
    End Function 'Save() As Object

    ' :: implements _IComplicatedMasterfile Sub Setdata(ByVal pvarData As Object) ::
    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata

    End Sub

    ' :: implements _IComplicatedMasterfile Function Verify() [Edits] As Boolean::
    Public Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify

        ' Runs the same checks as a save against the current screen values. The status strip
        ' always receives the message, which is empty when all four dates pass, with line breaks
        ' turned into sentence separators.
        Dim result As Boolean

        'verify validity of table
        result = VerifyTaxTable(msg)
        If Not result Then
            MessageBox.Show(msg)
        End If 'If Not result Then

        DisplayMessage(Replace(msg, vbNewLine, ".  "))
        Return result
    End Function

    ''' <summary>
    ''' Created once and reused for every add; its AddTT10 and AddTT10Cancelled events decide what
    ''' this form does after an add request.
    ''' </summary>
    Private WithEvents _frmAddTT10 As frmAddTT10
    ''' <summary>
    ''' Created fresh for each delete and disposed when its dialog closes; its events report success
    ''' or failure back to this form.
    ''' </summary>
    Private WithEvents _frmDeleteCARSTable As frmDeleteTT10

#End Region

#Region ":: class-level Types ..."

#End Region

#Region ":: class-level Collection Objects ..."

#End Region

#Region ":: class-level Declarations ..."

#End Region

#Region ":: class-level class-level Methods ..."

#Region ":: Form Constructors and Destructors ..."

    Public Sub New()
        ' This call is required by Windows Form Designer.
        InitializeComponent()
        ' The status strip must exist before any mode change, because SetFormMode writes to its
        ' mode panel.
        SetUpStatusStrips()
        SetupIcons()
        ' Setting the field rather than the property skips the unsaved-changes prompt and
        ' SetFormMode while the form is still being built.
        Me._Mode = DATA_FORM_MODE.ZeroMode
        ' Gives _txcars blank values before LoadRecord replaces it with whatever the database
        ' returns for the user's district and year.
        Me.initTT10Structure(_txcars)
        ' Add any initialization after the InitializeComponent() call.
        LoadRecord()
    End Sub

    ''' <summary>
    ''' Runs the default constructor, which loads the record, and then sets Mode through the
    ''' property, so the controls are enabled for the requested mode against that record.
    ''' </summary>
    Public Sub New(ByVal datamode As DATA_FORM_MODE)
        ' This call is required by designer.
        Me.New()

        ' Add any initialization after the InitializeComponent() call.
        Me.Mode = datamode

    End Sub

#End Region

#Region ":: Form property procedures and functions ..."

    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal value As Boolean)
            ' While _MySetup is True every assignment is ignored, so neither the flag nor the
            ' caption changes.
            If Not _MySetup Then
                _Dirty = value
                If _Dirty Then
                    ' The asterisk is added only once; setting Dirty to True again leaves a
                    ' caption that already ends in " *" as it is.
                    If Strings.Right(Me.Text, 2) <> " *" Then
                        Me.Text = Title & " *"
                    End If
                Else
                    Me.Text = Title
                End If
            End If
        End Set
    End Property

    Public Property Title() As String
        Get
            ' An empty or blank title falls back to the default, and the fallback is stored so
            ' later reads return it as well.
            If _MyTitle Is Nothing OrElse _MyTitle.Trim = "" Then
                _MyTitle = _MyDefaultTitle
            End If
            Return _MyTitle
        End Get
        Set(ByVal value As String)
            _MyTitle = value
            If Dirty Then
                Me.Text = _MyTitle & " *"
            Else
                Me.Text = _MyTitle
            End If
        End Set
    End Property

#End Region

#Region ":: TT10 Form Action Routines ..."

#Region "<Private Routines for Reading/Updating/Adding TT10 Tables from/to Database (called by Proc.Mode = ... and Proc.setMode>"

    Private Property txcars() As TXCARS
        Get
            Return _txcars
        End Get
        Set(ByVal value As TXCARS)
            _txcars = value
            ' A Nothing TxcarsComment is this form's marker for no record; an empty string still
            ' counts as a loaded record and is displayed.
            If _txcars.TxcarsComment Is Nothing Then
                ClearForm()
            Else
                LoadCARSTables()
            End If
        End Set
    End Property


    ''' <summary>
    ''' Fetches the record for the user's district and year and assigns it through the property,
    ''' which fills or clears the controls. TextBox1 records the last routine run, for the
    ''' diagnostic view.
    ''' </summary>
    Private Sub GetCARSTables()
        Dim newTT10 As TXCARS
        TextBox1.Text = "GetCARSTables()"
        _GettingTT10Tables = True
        newTT10 = CallForTXCARSTable(UserDiNo, UserYear)
        txcars = newTT10
        _GettingTT10Tables = False
    End Sub

    Private Sub UpdateCARSTable()
        ' The record comes from the screen, not from txcars, so its audit fields and effective
        ' date are sent blank by FillCARSTable.
        Dim newTT10 As TXCARS = Me.FillCARSTable

        Dim msg As String = ""

        ' A failed check returns before any database call and leaves _SaveSuceeded as it was, so
        ' Save and Return does not close the form.
        If Not VerifyTaxTable(msg) Then
            MessageBox.Show(msg, "Save - Verify failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            DisplayMessage(Replace(msg, vbNewLine, ".  "))
            Exit Sub
        End If
        TextBox1.Text = "UpdateCARSTable()"
        'Save the the table.
        Dim strReturn As String = CallForTXCARSTable_UpdateAdd(UserDiNo, UserYear, newTT10, False, True)
        ' Return code "03" is success and "04" is a failure described by _LastErrorInfo; any other
        ' code shows nothing and changes no state.
        If strReturn = "03" Then
            DisplayMessage("Save Succeeded!")
            MessageBox.Show("Save Succeeded!", "UpdateCARSTable")
            _SaveSuceeded = True
        ElseIf strReturn = "04" Then
            DisplayMessage(Replace(_LastErrorInfo, vbNewLine, ""))
            MessageBox.Show(_LastErrorInfo, "Update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _SaveSuceeded = False
        End If 'If strReturn = "03" Then
        ' The screen is reloaded from the submitted values only when the save succeeded, and the
        ' TextBox1 trace is rebuilt.
        If strReturn = "03" Then txcars = newTT10

    End Sub

    Private Sub AddCARSTable()

        Dim newTT10 As TXCARS = Me.FillCARSTable

        ' The existence check reads the database before any field validation, so an existing
        ' record blocks the add even when the screen is valid.
        If DoesTT10Exist() Then
            MessageBox.Show("A California Retirement Setup Table already exists", "Add Tax Table",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        'verify validity of table
        Dim msg As String = ""
        If Not VerifyTaxTable(msg) Then
            MessageBox.Show(msg)
            DisplayMessage(Replace(msg, vbNewLine, ".  "))
            Exit Sub
        End If


        TextBox1.Text = "AddCARSTable()"
        Dim strReturn As String = CallForTXCARSTable_UpdateAdd(UserDiNo, UserYear, newTT10, True, False)
        If strReturn = "03" Then
            DisplayMessage("Add Succeeded!")
            MessageBox.Show("Add Succeeded!")
            _SaveSuceeded = True
            ' Writing the field directly avoids the setter's repaint; the mode change that follows
            ' repaints from it.
            _txcars = newTT10
            ' Because _SaveSuceeded is True and the mode being left is AddMode, this switch to
            ' ZeroMode skips the unsaved-changes prompt.
            Mode = DATA_FORM_MODE.ZeroMode
            ' LoadRecord then clears the screen and reads the record back from the database, so
            ' the display reflects what was stored.
            LoadRecord()
            ' The main form is told about the new entry only after the reload; the call passes the
            ' master file key, the submitted comment and 1.
            _mainForm.MFAdded(MasterFile.Key, newTT10.TxcarsComment, 1)
        ElseIf strReturn = "04" Then
            DisplayMessage(Replace(_LastErrorInfo, vbNewLine, ""))
            MessageBox.Show(_LastErrorInfo, "Add failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _SaveSuceeded = False
        End If
    End Sub

    Private Sub LoadCARSTables()
        ' Any conversion error is swallowed, so a stored value that getDateFromCCYYMMDDString
        ' cannot handle stops the fill at that picker and leaves the later pickers unchanged.
        Try
            LoadCARStablesToTextBox()

            With txcars
                qtbTxcarsComment.Text = .TxcarsComment

                ' Dates are held as CCYYMMDD integers; ToString turns, for example, 20200701 into
                ' "20200701" for the parser.
                qdpTxcarsPersPayroll.Value = getDateFromCCYYMMDDString(.TxcarsPersPayroll.ToString)
                qdpTxcarsPersReporting.Value = getDateFromCCYYMMDDString(.TxcarsPersReporting.ToString)

                qdpTxcarsStrsPayroll.Value = getDateFromCCYYMMDDString(.TxcarsStrsPayroll.ToString)
                qdpTxcarsStrsReporting.Value = getDateFromCCYYMMDDString(.TxcarsStrsReporting.ToString)

            End With

        Catch ex As Exception

        End Try
    End Sub
    Private Sub LoadCARStablesToTextBox()
        ' Diagnostic dump of every field of the loaded record. TextBox1 is visible only while the
        ' main form's hidden panel is visible.
        Dim sb As New StringBuilder

        sb.AppendLine("TxcarsAuditDate  = " & FormatTELTANORDate(txcars.TxcarsAuditDate))
        sb.AppendLine("TxcarsAuditId    = " & txcars.TxcarsAuditId)
        sb.AppendLine("TxcarsComment    = " & txcars.TxcarsComment)
        sb.AppendLine("TxcarsEffDate    = " & FormatTELTANORDate(txcars.TxcarsEffDate))
        sb.AppendLine("TxcarsPersPayroll   = " & FormatTELTANORDate(getDateFromCCYYMMDDString(txcars.TxcarsPersPayroll.ToString)))
        sb.AppendLine("TxcarsPersReporting = " & FormatTELTANORDate(getDateFromCCYYMMDDString(txcars.TxcarsPersReporting.ToString)))
        sb.AppendLine("TxcarsStrsPayroll   = " & FormatTELTANORDate(getDateFromCCYYMMDDString(txcars.TxcarsStrsPayroll.ToString)))
        sb.AppendLine("TxcarsStrsReporting = " & FormatTELTANORDate(getDateFromCCYYMMDDString(txcars.TxcarsStrsReporting.ToString)))

        TextBox1.Text = sb.ToString

    End Sub
#End Region

#End Region

#Region ":: TT10 Form State Routines ..."

    Private Sub SetUpStatusStrips()
        If _FormIsClosing Then Exit Sub
        ' The manager is bound to this form in data-access-mode-only style, starting in ZeroMode;
        ' SetFormMode overwrites the panel text on every later mode change.
        _SSManager = New TELTANORStatusStripManager(Me,
                                               TELTANORStatusStripMode.DataAccessModeOnly,
                                               DATA_FORM_MODE.ZeroMode)

        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True,
                                     TELTANORStatusStripMode.DataAccessModeOnly, DATA_FORM_MODE.ZeroMode)
        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = ModeString(DATA_FORM_MODE.ZeroMode)
    End Sub

    Private Sub SetupIcons()
        If _FormIsClosing Then Exit Sub
        Dim TELTANORIcon As Icon
        ' Each toolbar button and its matching Options menu item get the same icon from the shared
        ' icon store, and the tooltips name the shortcut keys.
        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")

        TELTANORIcon = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24")
        Me.mnuFile_Exit.Image = TELTANORIcon.ToBitmap


        'Save and return icons
        Me.tsbSaveandReturn.Image = TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap
        Me.tsbSaveandReturn.ToolTipText = "Save All and Return [F2]"
        Me.mnuOptions_SaveAndReturn.Image = TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap
        'Save and stay icons
        Me.tsbSaveandStay.Image = TELTANORGlobal.GetTELTANORIcon("icoFLOPPY24").ToBitmap
        Me.tsbSaveandStay.ToolTipText = "Save All and Stay [F9]"
        Me.mnuOptions_SaveAndStay.Image = TELTANORGlobal.GetTELTANORIcon("icoFLOPPY24").ToBitmap

        'Add icons
        Me.tsbAdd.Image = TELTANORGlobal.GetTELTANORIcon("icoCREATE24").ToBitmap
        Me.tsbAdd.ToolTipText = "Add New Tax Table [Ctrl+F6]"
        Me.mnuOptions_Add.Image = TELTANORGlobal.GetTELTANORIcon("icoCREATE24").ToBitmap
        'Delete icons
        Me.tsbDelete.ToolTipText = "Delete [Ctrl+F8]"
        Me.tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        Me.mnuOptions_Delete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        'Change icons
        Me.tsbChange.ToolTipText = "Change [Ctrl+F9]"
        Me.tsbChange.Image = TELTANORGlobal.GetTELTANORIcon("icoUP24").ToBitmap
        Me.mnuOptions_Change.Image = TELTANORGlobal.GetTELTANORIcon("icoUP24").ToBitmap
        'Inspect icons
        Me.tsbInspect.ToolTipText = "Inspect [Ctrl+F5]"
        Me.tsbInspect.Image = TELTANORGlobal.GetTELTANORIcon("icoSEARCH224").ToBitmap
        Me.mnuOptions_Inspect.Image = TELTANORGlobal.GetTELTANORIcon("icoSEARCH224").ToBitmap
        'Clear Form icons
        Me.tsbClearForm.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        Me.tsbClearForm.ToolTipText = "Clear Form [Ctrl+F1]"
        Me.mnuOptions_ClearForm.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        'Printscreen icons
        Me.tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        Me.tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        Me.mnuOptions_PrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        'Instaprint icons
        Me.tsbInstaprint.Image = TELTANORGlobal.GetTELTANORIcon("icoWRITE24").ToBitmap
        Me.tsbInstaprint.ToolTipText = "InstaPrint [Ctrl + F11]"
        Me.mnuOptions_Instaprint.Image = TELTANORGlobal.GetTELTANORIcon("icoWRITE24").ToBitmap
    End Sub

    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        If _FormIsClosing Then Exit Sub
        _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        ' Returning to ZeroMode clears Dirty before the screen is reloaded, so the caption loses
        ' its asterisk.
        If datamode = DATA_FORM_MODE.ZeroMode Then Me.Dirty = False
        EnableControls(datamode)

        ' Only ZeroMode reloads the controls from txcars and so discards unsaved edits; Add and
        ' Change modes keep whatever is on screen.
        If datamode = DATA_FORM_MODE.ZeroMode Then
            If txcars.TxcarsComment IsNot Nothing Then
                LoadCARSTables()
            Else
                ClearForm()
            End If
        End If

    End Sub

    Private Sub EnableControls(ByVal datamode As DATA_FORM_MODE)
        If _FormIsClosing Then Exit Sub
        Dim e_Enabled As Boolean
        Try
            ' Each mode sets the toolbar according to whether a record is loaded. AddMode allows
            ' editing only with no record, and ChangeMode only with one; otherwise each offers the
            ' other command. ZeroMode never allows editing and gates Add, Change and Delete by the
            ' permission flags. A mode with no case here, such as InspectMode, leaves the toolbar
            ' as it was, and e_Enabled stays False, which locks the fields.
            Select Case datamode
                Case DATA_FORM_MODE.AddMode
                    If txcars.TxcarsComment Is Nothing Then
                        tsbAdd.Enabled = False
                        tsbChange.Enabled = False
                        tsbClearForm.Enabled = True
                        tsbDelete.Enabled = False
                        tsbInspect.Enabled = True
                        tsbSaveandReturn.Enabled = True
                        tsbSaveandStay.Enabled = True
                        e_Enabled = True
                    Else
                        tsbAdd.Enabled = False
                        tsbChange.Enabled = True
                        tsbClearForm.Enabled = False
                        tsbDelete.Enabled = False
                        tsbInspect.Enabled = True
                        tsbSaveandReturn.Enabled = False
                        tsbSaveandStay.Enabled = False
                        e_Enabled = False
                    End If

                Case DATA_FORM_MODE.ChangeMode
                    If txcars.TxcarsComment Is Nothing Then
                        tsbAdd.Enabled = True
                        tsbChange.Enabled = False
                        tsbClearForm.Enabled = False
                        tsbDelete.Enabled = False
                        tsbInspect.Enabled = True
                        tsbSaveandReturn.Enabled = False
                        tsbSaveandStay.Enabled = False
                        e_Enabled = False
                    Else
                        tsbAdd.Enabled = False
                        tsbChange.Enabled = False
                        tsbClearForm.Enabled = True
                        tsbDelete.Enabled = False
                        tsbInspect.Enabled = True
                        tsbSaveandReturn.Enabled = True
                        tsbSaveandStay.Enabled = True
                        e_Enabled = True
                    End If

                Case DATA_FORM_MODE.ZeroMode
                    If txcars.TxcarsComment Is Nothing Then
                        tsbAdd.Enabled = _CanAdd
                        tsbChange.Enabled = False
                        tsbClearForm.Enabled = False
                        tsbDelete.Enabled = False
                        tsbInspect.Enabled = False
                        tsbSaveandReturn.Enabled = False
                        tsbSaveandStay.Enabled = False
                    Else
                        tsbAdd.Enabled = False
                        tsbChange.Enabled = _CanChange
                        tsbClearForm.Enabled = False
                        tsbDelete.Enabled = _CanDelete
                        tsbInspect.Enabled = False
                        tsbSaveandReturn.Enabled = False
                        tsbSaveandStay.Enabled = False
                    End If
                    e_Enabled = False

            End Select

            ' The menu items copy the toolbar buttons, so both routes to a command are always
            ' enabled together.
            Me.mnuOptions_Add.Enabled = Me.tsbAdd.Enabled
            Me.mnuOptions_Change.Enabled = Me.tsbChange.Enabled
            Me.mnuOptions_ClearForm.Enabled = Me.tsbClearForm.Enabled
            Me.mnuOptions_Delete.Enabled = Me.tsbDelete.Enabled
            Me.mnuOptions_Inspect.Enabled = Me.tsbInspect.Enabled
            Me.mnuOptions_SaveAndReturn.Enabled = Me.tsbSaveandReturn.Enabled
            Me.mnuOptions_SaveAndStay.Enabled = Me.tsbSaveandStay.Enabled

            ' The fields and the four copy buttons follow one flag, so the list boxes can feed the
            ' pickers only while editing.
            qtbTxcarsComment.Editable = e_Enabled
            qdpTxcarsPersPayroll.Enabled = e_Enabled
            qdpTxcarsPersReporting.Enabled = e_Enabled
            qdpTxcarsStrsPayroll.Enabled = e_Enabled
            qdpTxcarsStrsReporting.Enabled = e_Enabled

            btnPERSPayroll.Enabled = e_Enabled
            btnPERSReporting.Enabled = e_Enabled
            btnSTRSPayroll.Enabled = e_Enabled
            btnSTRSReporting.Enabled = e_Enabled

        Catch ex As Exception

        End Try
    End Sub

    ' clear form data
    Private Sub ClearForm()
        ' Blanks the comment and all four pickers; txcars itself is untouched, so a later switch
        ' to ZeroMode can reload it.
        qtbTxcarsComment.Text = ""
        ClearDate(qdpTxcarsPersPayroll)
        ClearDate(qdpTxcarsPersReporting)
        ClearDate(qdpTxcarsStrsPayroll)
        ClearDate(qdpTxcarsStrsReporting)
    End Sub

    ' clear timedatepickers (datetimepicker)
    Private Sub ClearDate(ByVal qdp As TELTANORDateTimePicker2)
        Try
            With qdp
                ' Each picker is first set to the login software date, which is fetched if it is
                ' still a zero date, and only then cleared.
                If isZeroDate(GlobalLoginSoftwareDate) Then
                    GetSoftwareDateForLogonFY()
                End If
                .Value = GlobalLoginSoftwareDate
                .ClearDate()
            End With

        Catch ex As Exception

        End Try
    End Sub

    Private Function FillCARSTable() As TXCARS
        Dim TT10 As New TXCARS
        ' Starts from initTT10Structure, so the audit fields stay blank; only the comment and the
        ' four dates come from the screen.
        initTT10Structure(TT10)

        With TT10
            .TxcarsComment = qtbTxcarsComment.Text.Trim
            ' The effective date is always sent as the Date default, whatever the loaded record
            ' held.
            .TxcarsEffDate = nulldate
            ' Each picker's shown date becomes a CCYYMMDD value; VerifyTaxTable treats 0 as not
            ' entered.
            .TxcarsPersPayroll = getCCYYMMDDStringFromDate(qdpTxcarsPersPayroll.DateOnScreen)
            .TxcarsPersReporting = getCCYYMMDDStringFromDate(qdpTxcarsPersReporting.DateOnScreen)
            .TxcarsStrsPayroll = getCCYYMMDDStringFromDate(qdpTxcarsStrsPayroll.DateOnScreen)
            .TxcarsStrsReporting = getCCYYMMDDStringFromDate(qdpTxcarsStrsReporting.DateOnScreen)
        End With

        Return TT10
    End Function

    ' enable / disable controls
    Private Sub SetSecurity()
        ' Each permission is granted when the main form's matching menu item is enabled, or
        ' regardless of that item while its hidden panel is visible.
        _CanChange = _mainForm.tsmChange.Enabled Or _mainForm.pnlHidden.Visible
        _CanAdd = _mainForm.tsmAddNewDownloadDefinition.Enabled Or _mainForm.pnlHidden.Visible
        _CanDelete = _mainForm.tsmDelete.Enabled Or _mainForm.pnlHidden.Visible

        ' These enables last only until the next EnableControls call, which resets them according
        ' to the mode and the loaded record.
        tsbChange.Enabled = _CanChange
        tsbAdd.Enabled = _CanAdd
        tsbDelete.Enabled = _CanDelete

    End Sub

    ' check for changes
    Private Sub CheckDirties()
        ' ZeroMode is never dirty and AddMode is always dirty; ChangeMode, or any other mode,
        ' compares the screen with the loaded record.
        If Me.Mode = DATA_FORM_MODE.ZeroMode Then
            If Dirty Then
                Dirty = False
            End If
            Exit Sub
        ElseIf Me.Mode = DATA_FORM_MODE.AddMode Then
            Dirty = True
            Exit Sub
        End If
        ' With no record loaded nothing counts as changed. Otherwise fields are compared in order
        ' and the first difference decides: the trimmed comment first, then each picker's date,
        ' converted by getCCYYMMDDStringFromDate and CInt, against the stored integer.
        If txcars.TxcarsComment Is Nothing Then
            Dirty = False
        ElseIf qtbTxcarsComment.Text.Trim <> txcars.TxcarsComment.Trim Then
            Dirty = True
        ElseIf CInt(getCCYYMMDDStringFromDate(qdpTxcarsPersPayroll.DateOnScreen)) <> txcars.TxcarsPersPayroll Then
            Dirty = True
        ElseIf CInt(getCCYYMMDDStringFromDate(qdpTxcarsPersReporting.DateOnScreen)) <> txcars.TxcarsPersReporting Then
            Dirty = True
        ElseIf CInt(getCCYYMMDDStringFromDate(qdpTxcarsStrsPayroll.DateOnScreen)) <> txcars.TxcarsStrsPayroll Then
            Dirty = True
        ElseIf CInt(getCCYYMMDDStringFromDate(qdpTxcarsStrsReporting.DateOnScreen)) <> txcars.TxcarsStrsReporting Then
            Dirty = True
        Else
            Dirty = False
        End If
    End Sub

    ' makes certain our variables are initialized to the proper values
    Private Sub initTT10Structure(ByRef TT10 As TXCARS)
        ' Resets a TXCARS in place, because it is passed ByRef, to blank audit data, an empty
        ' comment and zero dates. An empty comment is not Nothing, so a record reset here still
        ' counts as loaded elsewhere in the form.
        TT10.TxcarsAuditDate = nulldate
        TT10.TxcarsAuditId = ""
        TT10.TxcarsComment = ""
        TT10.TxcarsEffDate = nulldate
        TT10.TxcarsPersPayroll = 0
        TT10.TxcarsPersReporting = 0
        TT10.TxcarsStrsPayroll = 0
        TT10.TxcarsStrsReporting = 0
    End Sub

    ' verify validity of date
    Private Function VerifyTaxTable(ByRef msg As String) As Boolean
        Dim sb As New StringBuilder
        ' Validates the screen, not txcars. Each date yields at most one message, tested in order:
        ' missing (0), outside 19000000 to 20991231, then absent from its rate table. Messages
        ' carry the group box caption and the field label and end with a line break; the result is
        ' True only when there are none.
        Dim tt10 As TXCARS = Me.FillCARSTable

        With tt10
            ' PERS Payroll Date
            If .TxcarsPersPayroll = 0 Then
                sb.Append(GroupBox1.Text & ": " & qlTxcarsPersPayroll.Text & " date must be entered" & vbNewLine)
            ElseIf Not IsIntegerInRange(19000000, 20991231, .TxcarsPersPayroll) Then
                sb.Append(GroupBox1.Text & ": " & qlTxcarsPersPayroll.Text & " date out of range" & vbNewLine)
            ElseIf Not DoesTT08Exist(.TxcarsPersPayroll) Then
                sb.Append(GroupBox1.Text & ": " & qlTxcarsPersPayroll.Text & " rate not on file" & vbNewLine)
            End If

            ' PERS Reporting Date
            If .TxcarsPersReporting = 0 Then
                sb.Append(GroupBox1.Text & ": " & qlTxcarsPersReporting.Text & " date must be entered" & vbNewLine)
            ElseIf Not IsIntegerInRange(19000000, 20991231, .TxcarsPersReporting) Then
                sb.Append(GroupBox1.Text & ": " & qlTxcarsPersReporting.Text & " date out of range" & vbNewLine)
            ElseIf Not DoesTT08Exist(.TxcarsPersReporting) Then
                sb.Append(GroupBox1.Text & ": " & qlTxcarsPersReporting.Text & " rate not on file" & vbNewLine)
            End If

            ' STRS Payroll Date
            If .TxcarsStrsPayroll = 0 Then
                sb.Append(GroupBox2.Text & ": " & qlTxcarsStrsPayroll.Text & " date must be entered" & vbNewLine)
            ElseIf Not IsIntegerInRange(19000000, 20991231, .TxcarsStrsPayroll) Then
                sb.Append(GroupBox2.Text & ": " & qlTxcarsStrsPayroll.Text & " date out of range" & vbNewLine)
            ElseIf Not DoesTT09Exist(.TxcarsStrsPayroll) Then
                sb.Append(GroupBox2.Text & ": " & qlTxcarsStrsPayroll.Text & " rate not on file" & vbNewLine)
            End If

            ' STRS Reporting Date
            If .TxcarsStrsReporting = 0 Then
                sb.Append(GroupBox2.Text & ": " & qlTxcarsStrsReporting.Text & " date must be entered" & vbNewLine)
            ElseIf Not IsIntegerInRange(19000000, 20991231, .TxcarsStrsReporting) Then
                sb.Append(GroupBox2.Text & ": " & qlTxcarsStrsReporting.Text & " date out of range" & vbNewLine)
            ElseIf Not DoesTT09Exist(.TxcarsStrsReporting) Then
                sb.Append(GroupBox2.Text & ": " & qlTxcarsStrsReporting.Text & " rate not on file" & vbNewLine)
            End If

        End With

        msg = sb.ToString
        Return (sb.Length = 0)
    End Function
    Private Function DoesTT08Exist(ByVal EffDate As Integer) As Boolean
        ' calls for TT08 table of the same EffDate.  if it returns something other than blank date
        ' then this table already exists
        Dim checkTaxTable08 As TXCAPERS = CallForTXCAPERSTable(UserDiNo, UserYear, EffDate.ToString)
        ' The lookup uses the date's digits as a string; a zero effective date in the result means
        ' no matching record was found.
        Return Not isZeroDate(checkTaxTable08.TxcapersEffDate)

    End Function

    Private Function DoesTT09Exist(ByVal EffDate As Integer) As Boolean
        ' calls for TT09 table of the same EffDate.  if it returns something other than blank date
        ' then this table already exists
        Dim checkTaxTable09 As TXCASTRS = CallForTXCASTRSTable(UserDiNo, UserYear, EffDate.ToString)
        Return Not isZeroDate(checkTaxTable09.TxcastrsEffDate)

    End Function

    Private Function DoesTT10Exist() As Boolean
        ' calls for the TT10 table.  if it returns something other than blank date
        ' then this table already exists
        Dim checkTaxTable10 As TXCARS = CallForTXCARSTable(UserDiNo, UserYear)
        Return Not isZeroDate(checkTaxTable10.TxcarsEffDate)

    End Function
#End Region

#Region ":: TT10 Menu/ToolStrip Action Routines ..."

    Private Sub Inspect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbInspect.Click, mnuOptions_Inspect.Click
        ' Inspect returns the form to ZeroMode, the read-only view, and prompts first if edits are
        ' pending.
        Me.Mode = DATA_FORM_MODE.ZeroMode

    End Sub

    Private Sub Change_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbChange.Click, mnuOptions_Change.Click
        Me.Mode = DATA_FORM_MODE.ChangeMode

    End Sub

    Private Sub tsbAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAdd.Click, mnuOptions_Add.Click
        ' Mode is set first, so the toolbar and fields are in their Add state before the modal
        ' dialog opens; the dialog's events then fill the form.
        Me.Mode = DATA_FORM_MODE.AddMode
        AddTT10()
    End Sub

    Private Sub LoadRecord()
        ' The controls are cleared first, so nothing from a previous record remains on screen if
        ' the fetch returns no record.
        ClearForm()

        GetCARSTables()

    End Sub

#Region " ::  'SaveAndReturn_Click.... 'SaveAndStay_Click ..."
    Private Sub SaveAndReturn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSaveandReturn.Click, mnuOptions_SaveAndReturn.Click
        ' The flag is cleared, and then the save runs through the Save and Stay button's click, so
        ' one code path handles both commands.
        _SaveSuceeded = False
        Me.tsbSaveandStay.PerformClick()
        ' The form closes only when that save reported success. FormClosing then finds nothing
        ' dirty, because a successful update reloads txcars and a successful add returns the form
        ' to ZeroMode.
        If _SaveSuceeded Then
            Me.Close()
        End If
    End Sub

    Private Sub SaveAndStay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSaveandStay.Click, mnuOptions_SaveAndStay.Click
        ' Only Change and Add modes save; in any other mode the click does nothing.
        If Me.Mode = DATA_FORM_MODE.ChangeMode Then
            UpdateCARSTable()
        ElseIf Me.Mode = DATA_FORM_MODE.AddMode Then
            AddCARSTable()
        End If
    End Sub
#End Region

    Private Sub Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
        Me.Close()
    End Sub

    Private Sub ClearForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbClearForm.Click, mnuOptions_ClearForm.Click
        Me.ClearForm()
    End Sub

    Private Sub PrintScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPrintScreen.Click, mnuOptions_PrintScreen.Click
        PrintForm(Me)
    End Sub

    Private Sub Instaprint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbInstaprint.Click, mnuOptions_Instaprint.Click
        Instaprint()
    End Sub

    Private Sub TextValueChanged(sender As Object, e As EventArgs) Handles qtbTxcarsComment.TextChanged
        ' Only comment edits trigger a dirty check here; date changes are picked up when
        ' CheckDirties next runs from the Mode setter or from FormClosing.
        CheckDirties()
    End Sub

    Private Sub AddTT10()
        ' The dialog is created on first use and reused afterwards. ShowDialog blocks until it
        ' closes, and its events run before focus returns here.
        If _frmAddTT10 Is Nothing _
        Then _frmAddTT10 = New frmAddTT10

        _frmAddTT10.ShowDialog()
        Me.Focus()

    End Sub
    Private Sub _frmAddTT10_AddTT10Cancelled() Handles _frmAddTT10.AddTT10Cancelled
        ' _Mode is set first so that the property setter no longer sees a move from a working mode
        ' to ZeroMode and skips the unsaved-changes prompt; the setter still runs SetFormMode to
        ' restore the view.
        _Mode = DATA_FORM_MODE.ZeroMode
        Mode = DATA_FORM_MODE.ZeroMode
    End Sub
    Private Sub _frmAddTT10_AddTT10(ByVal Description As String) Handles _frmAddTT10.AddTT10
        ' Reads the database again. If a record exists, it is loaded with the new description and
        ' a blank effective date, and the form moves to ChangeMode, so the add becomes an edit.
        Dim TT10 As TXCARS = CallForTXCARSTable(UserDiNo, UserYear)
        If TT10.TxcarsComment IsNot Nothing Then
            ' This table already exists, so load its data.
            TT10.TxcarsEffDate = nulldate
            TT10.TxcarsComment = Description
            txcars = TT10
            Mode = DATA_FORM_MODE.ChangeMode
        Else
            ' Assigning a new TXCARS through the property clears the screen. The field is then
            ' filled directly, so the comment becomes non-Nothing without another repaint.
            txcars = New TXCARS
            initTT10Structure(_txcars)
            _txcars.TxcarsComment = Description
            ClearForm()
            qtbTxcarsComment.Text = Description
            ' The form stays in AddMode, where CheckDirties reports dirty anyway; setting Dirty
            ' here puts the asterisk on the caption at once.
            Dirty = True
        End If

    End Sub
    Private Sub Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuOptions_Delete.Click
        ' A new dialog is made for each delete and disposed after ShowDialog returns, so its
        ' events reach this form only while it is open.
        _frmDeleteCARSTable = New frmDeleteTT10
        With _frmDeleteCARSTable
            .Di = UserDiNo
            .FY = UserYear
            .MFID = Me.MasterFile.SecurityID
            Dim sibs(0) As String
            ' The single sibling entry is the loaded comment padded to 30 characters; the unpadded
            ' comment is passed again as the second argument.
            sibs(0) = txcars.TxcarsComment.PadRight(30)
            .LoadSiblings(sibs, txcars.TxcarsComment)
            .ShowDialog()
            .Dispose()
        End With
        Me.Focus()

    End Sub
    Private Sub _frmDeleteCARSTable_DeleteFailed(ByVal msg As String) Handles _frmDeleteCARSTable.DeleteFailed
        DisplayMessage(msg)
        _mainForm.DisplayStatus(msg)
    End Sub
    Private Sub _frmDeleteCARSTable_CARSTable_Deleted(ByVal DeletedItem As String) Handles _frmDeleteCARSTable.TXCARSTable_Deleted
        ' The main form is told first. The form then drops its record: the empty TXCARS clears the
        ' controls, and ZeroMode offers Add again.
        _mainForm.MFDeleted(Me.MasterFile.Key)
        CARSTable_Deleted(DeletedItem)

    End Sub

    Private Sub CARSTable_Deleted(ByVal DeletedItem As String)
        txcars = New TXCARS
        Mode = DATA_FORM_MODE.ZeroMode

    End Sub

    Private Sub Instaprint()
        ' With no save location set, InstaPrint output goes to the temp folder under the user data
        ' path.
        If inpMain.FileSaveLocation Is Nothing OrElse inpMain.FileSaveLocation.Trim = "" _
        Then inpMain.FileSaveLocation = TELTANORGlobal.TELTANORPathDataQCCUser & "\temp\"

        inpMain.ClearText()
        ' The whole report is added as one text block at indent 0, built from the values on screen
        ' rather than from the stored record.
        inpMain.AddLine(InspectDetailString(), 0)
        inpMain.ShowInstaPrint(False)

    End Sub

    Private Function InspectDetailString() As String

        ' insta print string variables
        Dim sbInstaPrint As New StringBuilder
        Dim detailString As String
        Dim HeaderString As String

        ' The header comes before the detail lines, and both read the current screen.
        HeaderString = InstaprintHeaderString()
        detailString = InstaprintDetailString()

        sbInstaPrint.Append(HeaderString)
        sbInstaPrint.Append(detailString)
        Return sbInstaPrint.ToString

    End Function
    Private Function InstaprintDetailString() As String
        Dim colViewElements As New StringBuilder
        Dim colString As New StringBuilder

        ' view elements
        colString.Append(Me.GroupBox1.Text & ":")
        colViewElements.AppendLine(colString.ToString)

        colString = New StringBuilder
        ' Labels are right-aligned in 52 characters and dates in 11, so every date ends at column
        ' 63.
        colString.Append(qlTxcarsPersPayroll.Text.PadLeft(52))
        colString.Append(FormatTELTANORDate(qdpTxcarsPersPayroll.DateOnScreen).PadLeft(11))
        colViewElements.AppendLine(colString.ToString)

        colString = New StringBuilder
        colString.Append(qlTxcarsPersReporting.Text.PadLeft(52))
        colString.Append(FormatTELTANORDate(qdpTxcarsPersReporting.DateOnScreen).PadLeft(11))
        colViewElements.AppendLine(colString.ToString)

        colString = New StringBuilder
        ' A blank line separates the GroupBox1 section from the GroupBox2 section.
        colViewElements.AppendLine()
        colString.Append(Me.GroupBox2.Text & ":")
        colViewElements.AppendLine(colString.ToString)


        colString = New StringBuilder
        colString.Append(qlTxcarsStrsPayroll.Text.PadLeft(52))
        colString.Append(FormatTELTANORDate(qdpTxcarsStrsPayroll.DateOnScreen).PadLeft(11))
        colViewElements.AppendLine(colString.ToString)

        colString = New StringBuilder
        colString.Append(qlTxcarsStrsReporting.Text.PadLeft(52))
        colString.Append(FormatTELTANORDate(qdpTxcarsStrsReporting.DateOnScreen).PadLeft(11))
        colViewElements.AppendLine(colString.ToString)

        colString = New StringBuilder

        Return colViewElements.ToString

    End Function

    Private Function InstaprintHeaderString() As String

        Dim HeaderString As String = ""


        Dim rowValues As New StringBuilder
        Dim txtString As New StringBuilder

        Dim nt As Integer = 0
        Dim repeatstring As String = ""
        Dim curStr As String = "Payroll Tax Rate Maintenance"

        Try

            ' row one
            txtString.Append("District: ")
            txtString.Append(UserDiNo)
            ' With curStr 28 characters long, (93 - 28) / 2 = 32.5, which CInt rounds to the even
            ' 32. Subtracting the length of "District: " plus the district number pads the line to
            ' 32 characters, so the title starts at column 33 and the line reaches 60.
            nt = CInt((93 - curStr.Length) / 2) - txtString.ToString.Length
            repeatstring = repeatstring.PadRight(nt, " "c)
            txtString.Append(repeatstring)
            txtString.Append(curStr)

            'required for right justify
            nt = 0
            repeatstring = ""

            ' This pads so that "TELTANOR/OASIS" ends at column 93. Continuing the example, 93 -
            ' (60 + 14) = 19 spaces.
            nt = 93 - (txtString.ToString.Length + "TELTANOR/OASIS".Length)
            repeatstring = repeatstring.PadRight(nt, " "c)
            txtString.Append(repeatstring)
            txtString.Append("TELTANOR/OASIS")

            nt = 0
            repeatstring = ""

            rowValues.AppendLine(txtString.ToString)

            ' row two
            rowValues.AppendLine()
            txtString = New StringBuilder
            curStr = "California PERS Table"

            ' "California PERS Table" is 21 characters, so nt = 46.5 - 10.5 = 36 spaces, which
            ' centres it in 93 columns; the Double is converted to Integer on assignment.
            nt = (46.5 - (curStr.Length / 2))


            txtString.Append(Space(nt))
            txtString.AppendLine(curStr)
            rowValues.AppendLine(txtString.ToString)

            ' row three
            rowValues.AppendLine()
            txtString = New StringBuilder
            txtString.Append("   FY: ")
            txtString.Append(UserYear)
            rowValues.AppendLine(txtString.ToString)


            ' row four
            txtString = New StringBuilder
            rowValues.AppendLine()

            txtString.Append("   Description: ")
            txtString.Append(qtbTxcarsComment.Text.Trim)
            rowValues.AppendLine(txtString.ToString)

            ' row five
            txtString = New StringBuilder
            rowValues.AppendLine()

        Catch ex As Exception
            ' Any failure, such as PadRight receiving a negative count when the district number is
            ' too long, yields an empty header instead of a partial one.
            Return ""

        End Try

        Return rowValues.ToString

    End Function
    Private Function BuildInstaprintTable(ByVal qg As TELTANORGridNET) As String

        ' Copies a grid into a styled InstaPrint container. The bound DataTable gets one string
        ' column per source column, each source row is copied cell by cell, and a final blank row
        ' is given height 3 and a black colour.
        Dim ipContainer As New ucPVInstaprint
        Dim dt As New DataTable 'empty datatable for binding
        Dim dRow As DataRow
        Dim f As New Font("Courier New", 8)

        ipContainer.grdPVInstaprint.ClearGrid()

        BuildBindPVINSPTable(ipContainer.grdPVInstaprint, qg, dt) 'Build grid with same formatting as source

        ' set invisible columns
        Dim i As Integer
        ' Visibility and header text are copied column by column, which relies on the container
        ' grid having received the same columns from BuildBindPVINSPTable.
        For i = 0 To qg.ColumnCount - 1
            ipContainer.grdPVInstaprint.Columns(i).Visible = qg.Columns(i).Visible
            ipContainer.grdPVInstaprint.Columns(i).HeaderText = qg.Columns(i).HeaderText

        Next i

        For i = 0 To qg.RowCount - 1
            dRow = dt.NewRow()  'get new row

            ' A cell that fails to copy abandons the rest of that row, but the row is still added
            ' with the values copied so far.
            Try
                For c = 0 To qg.ColumnCount - 1
                    dRow.Item(c) = qg.Rows(i).Cells(c).Value 'current row value

                Next c

            Catch ex As Exception
            End Try
            dt.Rows.Add(dRow)
        Next i

        dRow = dt.NewRow()
        dt.Rows.Add(dRow)

        Dim rowHts As New Dictionary(Of Integer, Integer)
        Dim rowColors As New Dictionary(Of Integer, Color)

        Dim rowFonts As New Dictionary(Of Integer, Font)

        Dim boldItalicFont As New Font("Courier New", 8, FontStyle.Bold)


        ' Rows.Count - 1 is the bound grid's last row, the blank row just appended.
        rowHts(ipContainer.grdPVInstaprint.Rows.Count - 1) = 3
        rowColors(ipContainer.grdPVInstaprint.Rows.Count - 1) = Color.Black

        ipContainer.SetRowHeights(rowHts)
        ipContainer.SetRowColors(rowColors)


        ' format grid
        ipContainer.grdPVInstaprint.HeaderFont = f
        ipContainer.grdPVInstaprint.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


        ' The formatting addresses columns 0 to 2, so the source grid needs at least three
        ' columns; column 1 uses numeric format "N" at width 100.
        ipContainer.grdPVInstaprint.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ipContainer.grdPVInstaprint.Columns(0).DefaultCellStyle.Font = f
        ipContainer.grdPVInstaprint.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ipContainer.grdPVInstaprint.Columns(1).DefaultCellStyle.Font = f
        ipContainer.grdPVInstaprint.Columns(1).DefaultCellStyle.Format = "N"
        ipContainer.grdPVInstaprint.Columns(1).Width = 100

        ipContainer.grdPVInstaprint.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ipContainer.grdPVInstaprint.Columns(2).DefaultCellStyle.Font = f

        ipContainer.Width = 10000
        ' The container grows 15 units per row beyond its designed height.
        ipContainer.Height += 15 * (ipContainer.grdPVInstaprint.Rows.Count)
        ipContainer.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
        ipContainer.BackColor = Color.FromArgb(221, 232, 232)

        Me.ccInstaPrintLines.Clear()
        Me.ccInstaPrintLines.AddRow(ipContainer)
        Me.ccInstaPrintLines.BackColor = Color.FromArgb(184, 177, 163)

        Return Me.ccInstaPrintLines.ToString

    End Function

    Private Sub BuildBindPVINSPTable(ByRef gGrid As TELTANORGridNET, ByRef qgSource As TELTANORGridNET, ByRef dt As DataTable)

        ' Resets the table and the target grid, then creates one nullable string column per source
        ' column, named after the source column, captioned with its header text and defaulting to
        ' an empty string.
        dt.Clear()
        dt.Columns.Clear()
        gGrid.ClearGrid()

        With dt
            For c = 0 To qgSource.Columns.Count - 1
                Dim dc As DataColumn = dt.Columns.Add(qgSource.Columns(c).Name, Type.GetType("System.String"))
                dc.Caption = qgSource.Columns(c).HeaderText
                dc.AllowDBNull = True
                dc.DefaultValue = ""
            Next c
        End With

        ' The grid is bound as a read-only view, with no adding or deleting of rows and full-row
        ' selection.
        gGrid.DataSource = dt
        gGrid.AllowAddNew = False
        gGrid.AllowUserToOrderColumns = True
        gGrid.AllowUserToResizeColumns = True
        gGrid.AllowUserToResizeRows = True
        gGrid.AllowUserToAddRows = False
        gGrid.AllowUserToDeleteRows = False
        gGrid.BackgroundColor = Me.BackColor
        gGrid.RowHeadersVisible = True
        gGrid.Editable = False
        gGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        Exit Sub
    End Sub
#End Region

#Region ":: TT10 Form and Control Event Handlers ..."
    Private Sub frmTT10MF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try

            Dim tmp As String = ""

            ' Applies the same unsaved-changes check as the Mode setter: Yes cancels the close so
            ' the user can save. In AddMode CheckDirties always reports dirty, so closing from
            ' AddMode always prompts. Any exception is swallowed and leaves e.Cancel as it was.
            CheckDirties()
            If Dirty Then
                Dim MsgResult As DialogResult
                MsgResult = MessageBox.Show("The data on this form has been changed." & vbNewLine &
                                            "Do you wish to return and save your changes?",
                                            "Confirm Closing " & tmp, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If MsgResult = DialogResult.Yes Then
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

    Private Sub frmTT10MF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The diagnostic TextBox1 is visible only while the main form's hidden panel is visible.
        TextBox1.Visible = _mainForm.pnlHidden.Visible

        ' Filling both list boxes at load selects the entries matching the payroll pickers'
        ' current dates; with no match, the last entry is selected.
        btnPERS_Click(btnPERS, EventArgs.Empty)
        btnSTRS_Click(btnSTRS, EventArgs.Empty)
    End Sub
    Private Sub frmTT10MF_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        If _FormIsClosing Then Exit Sub

        ' Every repaint rebuilds the caption through SetupFormCaption, passing the marker with an
        ' asterisk while Dirty is set.
        If Dirty Then
            SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS *")
        Else
            SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS")
        End If

    End Sub
    Private Sub search(ByVal TT As String, _
                       ByVal lst As ListBox, ByVal SelectedItem As String)
        ' Fills a list box with "date : description" entries for every data line of the named
        ' table, newest first. It selects the entry whose formatted date equals SelectedItem, or
        ' the last entry when none matches.
        Dim records() As String
        Dim Entries() As String = Nothing
        Dim entrycount As Integer
        Dim ec As Integer
        Dim DateStart As Integer
        Dim DateLength As Integer
        Dim DescStart As Integer
        Dim DescLength As Integer
        Dim i As Integer

        'get records from Database, passing "" for masterfile # and blankforsec = true
        'Business rules = all records (ie code) have the same columns(ie short, long)
        records = CallForMasterFileData(TT, UserDiNo, UserYear, "", "", "", "", True)

        'set number of entries to the number of records
        entrycount = records.Length

        'Start at the beginning and look for the code description field for the code
        For i = 0 To records.Length - 1
            'Only process Description Data lines (ie start with D)
            If Strings.Left(records(i), 1) = "D" Then
                ' Header lines are expected before data lines: the first D line ends the scan, so
                ' entrycount ends as the total minus the C and K lines seen.
                Exit For
            ElseIf Strings.Left(records(i), 1) = "K" Then
                'If Line 4 (K) then describes user defined fields but has no more data we can use
                ' therefore decrease the number of entries available
                entrycount -= 1 'we are descreasing the record count
            ElseIf Strings.Left(records(i), 1) = "C" Then
                entrycount -= 1 'we are descreasing the record count
                'If Line 3 (c) then has the column names...find the description column name to get the starting position
                If Mid(records(i), 10).Trim.ToUpper = "EFF DATE" Then
                    DateStart = CInt(Mid(records(i), 4, 3)) + 1 'columns 4-6 have starting position
                    DateLength = CInt(Mid(records(i), 7, 2)) 'columns 7-8 have length
                ElseIf Mid(records(i), 10).Trim.ToUpper = "DESCRIPTION" Then 'Name, not code, of description RC
                    DescStart = CInt(Mid(records(i), 4, 3)) + 1 'columns 4-6 have starting position
                    DescLength = CInt(Mid(records(i), 7, 2)) 'columns 7-8 have length
                ElseIf Mid(records(i), 10).Trim.ToUpper = "AUDIT DATE" Then
                    Dim auditDateStart As Integer = CInt(Mid(records(i), 4, 3)) + 1 'columns 4-6 have starting position
                    Dim auditDateLength As Integer = CInt(Mid(records(i), 7, 2)) 'columns 7-8 have length
                ElseIf Mid(records(i), 10).Trim.ToUpper = "AUDIT ID" Then
                    Dim auditIDStart As Integer = CInt(Mid(records(i), 4, 3)) + 1 'columns 4-6 have starting position
                    Dim auditIDLength As Integer = CInt(Mid(records(i), 7, 2)) 'columns 7-8 have length
                End If
            End If
        Next
        ' Without both a description column and an effective-date column, the list box is left
        ' untouched.
        If DescStart = 0 Or DescLength = 0 Or DateStart = 0 Or DateLength = 0 Then
            Exit Sub 'This should never happen
        End If
        'set are entry array size to the number of entries
        ReDim Entries(entrycount - 1)

        'set position entry count (next array position reference) to -1
        ec = -1

        'You have to sort the array by an sorted key...so we'll use a sorted dictionary
        Dim sdLookup As New SortedDictionary(Of Date, String)

        'Build an temporary dictionary by first skipping Control lines (ie starting with C)
        ' then by putting the description in the sort list with the valid date as the key
        For i = records.Length - entrycount To records.Length - 1
            ' Lines with a zero date are keyed by ZERO_DATE and shown with an empty date part. A
            ' second line with the same key, dated or not, makes SortedDictionary.Add throw.
            If Strings.Left(records(i), 1) = "D" Then
                Dim lineDescription As String = Mid(records(i), DescStart, DescLength).Trim
                Dim lineDate As Date = getDateFromCCYYMMDDString(Mid(records(i), DateStart, DateLength).Trim)

                Dim sdate As String = ""

                If IsDate(lineDate) AndAlso Not isZeroDate(lineDate) _
                Then sdate = FormatTELTANORDate(lineDate) _
                Else lineDate = TELTANORDateTimePicker2.ZERO_DATE

                'Load EFF date, and description
                sdLookup.Add(lineDate, sdate & " : " & lineDescription)
                ec += 1
            End If
        Next
        lst.Items.Clear()
        Dim l As IEnumerator(Of System.Collections.Generic.KeyValuePair(Of DateTime, System.String))

        l = sdLookup.GetEnumerator

        'Load the entries in descending order of effective date
        Dim lp As Integer 'not same as i
        ec = -1
        i = -1 'previous entry
        ' SortedDictionary enumerates keys in ascending date order, so filling Entries from the
        ' top index down puts the newest date first.
        lp = sdLookup.Count - 1
        While l.MoveNext
            Entries(lp) = l.Current.Value
            ' Matching is done on formatted text, so callers must pass SelectedItem in the same
            ' FormatTELTANORDate format.
            If FormatTELTANORDate(l.Current.Key) = SelectedItem Then
                ec = lp 'save current entry to highlight
            End If
            lp -= 1
        End While

        'now load listbox
        If Entries.Length > 0 Then
            lst.Items.AddRange(Entries)
            ' The matching entry is highlighted; otherwise the last item in the list is selected.
            If ec >= 0 _
            Then lst.SelectedIndex = ec _
            Else lst.SelectedIndex = lst.Items.Count - 1
        End If


    End Sub
    Private Sub btnPERS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPERS.Click
        ' TT08 entries are listed, and the PERS payroll picker's date chooses the highlighted one;
        ' the STRS button does the same with TT09 and the STRS payroll picker.
        search("TT08", lstPERS, FormatTELTANORDate(qdpTxcarsPersPayroll.DateOnScreen))

    End Sub

    Private Sub btnSTRS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSTRS.Click
        search("TT09", lstSTRS, FormatTELTANORDate(qdpTxcarsStrsPayroll.DateOnScreen))

    End Sub


    Private Sub btnPERSPayroll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPERSPayroll.Click
        With lstPERS
            ' Copies the selected entry's date into the PERS payroll picker; with nothing selected
            ' the picker is unchanged, and an entry without a date part sets it to zerodate.
            If .SelectedIndex >= 0 Then
                qdpTxcarsPersPayroll.Value = ParseDate(.SelectedItem.ToString)

            End If
        End With
    End Sub

    Private Sub btnPERSReporting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPERSReporting.Click
        With lstPERS
            If .SelectedIndex >= 0 Then
                qdpTxcarsPersReporting.Value = ParseDate(.SelectedItem.ToString)
            End If
        End With
    End Sub

    Private Sub btnSTRSPayroll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSTRSPayroll.Click
        ' The STRS buttons work the same way, taking their dates from lstSTRS.
        With lstSTRS
            If .SelectedIndex >= 0 Then
                qdpTxcarsStrsPayroll.Value = ParseDate(.SelectedItem.ToString)
            End If
        End With
    End Sub

    Private Sub btnSTRSReporting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSTRSReporting.Click
        With lstSTRS
            If .SelectedIndex >= 0 Then
                qdpTxcarsStrsReporting.Value = ParseDate(.SelectedItem.ToString)
            End If
        End With
    End Sub

    Private Function ParseDate(ByVal item As String) As Date
        Try
            ' Takes the text before the first colon of a "date : description" entry; InStr is
            ' one-based, so for "X : Y" the colon is at 3 and Substring(0, 2) gives "X " before
            ' trimming.
            Dim c As Integer = InStr(item, ":")
            Dim s As String
            If c > 0 Then
                s = item.Substring(0, c - 1).Trim

            Else
                s = item
            End If

            ' Text that IsDate rejects, including the empty date part of an undated entry, returns
            ' zerodate, as does any exception.
            If IsDate(s) Then
                Return CDate(s)
            End If

        Catch ex As Exception
        End Try
        Return zerodate
    End Function

#End Region

#End Region

#Region ":: class-level Functions and Subroutines ..."

#End Region

End Class
