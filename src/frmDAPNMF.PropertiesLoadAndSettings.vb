' Implements the position master-file form's lifetime: construction, the Load sequence, mode and
' security handling, the dirty flag, close handling and saved window placement. The constructor
' sets up the security objects and starts in inspect mode. Load then wires the date textbox
' handlers, checks access, reads the selected row key and builds the grids, datasets and placement
' control from it. Closing asks whether to save pending edits, unhooks the same handlers and saves
' the window settings unless Load is still running. The shared state is _CurrentKey, _Mode, _Dirty
' and _FormIsLoading, and the key-derived district and year properties read it.
Imports System.ComponentModel
Imports System.Windows.Forms

Imports TELTANORSystem.ConstantsAndStructures

Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.GLDSYS
Imports TELTANORSystem.Databases.HRDIST

Imports TELTANORSystem.GUI.Controls

Imports VelriLia.DAPNMF_Common_Validating

Partial Public Class frmDAPNMF
    Inherits Form
#Region "Form specific"

    Implements _IComplicatedMasterFile


#Region "Properties"

    ''' <summary>
    ''' literally organization level, may not be unit level
    ''' </summary>
    ''' <remarks></remarks>
    Private _OrganizationLevel As String = ""

    Private _dsEmployeeList As DataSet = New DataSet("EmployeeList")

    ''' <summary>
    ''' Builds the dataset through CreatePosAllocationDataset on first read while the backing field
    ''' is Nothing, so assigning Nothing makes the next read rebuild it. Load also calls
    ''' CreatePosAllocationDataset directly.
    ''' </summary>
    Public Property POS_ALLOCATION_dataset As DataSet
        Get
            If _MY_PC_POS_ALLOCATION_dataset Is Nothing Then
                CreatePosAllocationDataset()
            End If
            Return _MY_PC_POS_ALLOCATION_dataset
        End Get
        Set(ByVal Value As DataSet)
            _MY_PC_POS_ALLOCATION_dataset = Value
        End Set
    End Property


    ''' <summary>
    ''' In add mode, or while no row key is loaded, this falls back to the user's own district.
    ''' Otherwise Mid (1-based) takes the first two characters of the key, so key "0523ABC" gives
    ''' "05".
    ''' </summary>
    Private ReadOnly Property CurrentDistrict() As String
        Get
            If Mode = DATA_FORM_MODE.ADD_MODE Then
                Return TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo
            End If
            If _CurrentKey.Trim = "" Then
                Return TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo
            End If
            Return Mid(_CurrentKey, 1, 2)
        End Get
    End Property

    ''' <summary>
    ''' Unlike CurrentDistrict, this ignores the mode, so in add mode with a loaded key the year
    ''' still comes from the key: characters 3–4 of "0523ABC" give "23". With a blank key it uses
    ''' the user's year.
    ''' </summary>
    Private ReadOnly Property CurrentYear2Digits() As String
        Get
            If _CurrentKey.Trim = "" Then
                Return TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear
            End If
            Return Mid(_CurrentKey, 3, 2)
        End Get
    End Property

    ''' <summary>
    ''' Uses the same two-digit source as CurrentYear2Digits, widened through getFullYear.
    ''' </summary>
    Private ReadOnly Property CurrentYear4Digits() As String
        Get
            If _CurrentKey.Trim = "" Then
                Return getFullYear(TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear)
            End If
            Return getFullYear(Mid(_CurrentKey, 3, 2))
        End Get
    End Property

#End Region

#Region "Member Variables"

#End Region

#Region "Public Properties"

    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return _ModeAddNoPreload
        End Get
        Set(ByVal Value As Boolean)
            _ModeAddNoPreload = Value
        End Set
    End Property

    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(ByVal Value As Integer)
            _InitialRow = Value
        End Set
    End Property

    ''' <summary>
    ''' The title and the user-security display are refreshed only when the assigned master file
    ''' carries a SecurityID. The title is the trimmed description plus the trimmed ID in
    ''' parentheses, e.g. "Positions (X1)".
    ''' </summary>
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Set(ByVal Value As CMasterfile)
            _MasterFile = Value
            If Value.SecurityID IsNot Nothing Then
                Me.Title = Trim(Value.Description) & " (" & Trim(Value.SecurityID) & ")"
                DisplayUsersec(_USERSEC_PP0022.ToString)
            End If
        End Set
        Get
            Return _MasterFile
        End Get
    End Property


    ''' <summary>
    ''' A requested add or change mode is downgraded to inspect when the user lacks that right.
    ''' _Mode is stored before the refresh calls so the field, grid and functions-grid enabling all
    ''' read the new mode.
    ''' </summary>
    Friend Property Mode() As DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Set(ByVal Value As DATA_FORM_MODE)

            Select Case Value
                Case DATA_FORM_MODE.ADD_MODE
                    If Not _USERSEC_PP0022.AddOK Then
                        Value = DATA_FORM_MODE.INSPECT_MODE
                    End If
                Case DATA_FORM_MODE.CHANGE_MODE
                    If Not _USERSEC_PP0022.ChangeOK Then
                        Value = DATA_FORM_MODE.INSPECT_MODE
                    End If
                Case DATA_FORM_MODE.INSPECT_MODE
                    'do nothing
            End Select

            _Mode = Value
            SetFormMode(Value)
            EnableDisableFields()
            EnableDisableGrid()
            EnableFunctionsGrid()
        End Set
        Get
            Return _Mode
        End Get
    End Property

    ''' <summary>
    ''' Inspect mode always forces the flag to False, so a read-only form never prompts to save on
    ''' close. The status-strip "DirtyPanel" shows "*" while dirty, and any exception while updating
    ''' it is swallowed.
    ''' </summary>
    Public Property Dirty() As Boolean
        Set(ByVal Value As Boolean)
            Try
                If Me.Mode = DATA_FORM_MODE.INSPECT_MODE Then
                    Value = False
                End If
                _Dirty = Value
                If _SSManager IsNot Nothing AndAlso _SSManager.UpperStatusStrip.Items.Item("DirtyPanel") IsNot Nothing Then
                    If _Dirty Then
                        _SSManager.UpperStatusStrip.Items.Item("DirtyPanel").Text = "*"
                    Else
                        _SSManager.UpperStatusStrip.Items.Item("DirtyPanel").Text = ""
                    End If
                End If

            Catch ex As Exception

            End Try
        End Set
        Get
            Return _Dirty
        End Get
    End Property

    Public Property Title() As String
        Get
            Return _MyTitle
        End Get
        Set(ByVal Value As String)
            _MyTitle = Value
        End Set
    End Property


#End Region

#Region " Methods "

    ''' <summary>
    ''' Security objects are initialized before DisplayUsersec reads them. _Mode is set through the
    ''' field, not the Mode property, so no enabling refresh runs before Load.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        _USERSEC_PP0022.Initialize()
        _USERSEC_POSOLAP.Initialize()



        ChangeDatePickerStyle(Me, TELTANORDatePickerStyle.Textbox)
        ClearDates(Me)

        SetUpStatusStrips()
        SetupIcons()
        Me.tsmSearchForEmployees.Enabled = False
        Me.tsbSearchForEmployees.Enabled = False
        _Mode = DATA_FORM_MODE.INSPECT_MODE
        DisplayUsersec(_USERSEC_PP0022.ToString)
    End Sub

    ''' <summary>
    ''' Goes through the Mode property, so a mode the user has no rights for is downgraded to
    ''' inspect right after construction.
    ''' </summary>
    Public Sub New(datamode As TELTANOREnumerations.DATA_FORM_MODE)
        Me.New()
        Me.Mode = datamode
    End Sub

    Private Sub frmDAPNMF_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim intColumnNumber As Integer
        Dim iResponse As DialogResult

        For intColumnNumber = 0 To grdFunctions.ColumnCount - 1
        Next

        ' Cancel keeps the form open; No closes it and discards the edits. Yes saves, and the form
        ' stays open if the save did not record an update.
        If Dirty = True Then
            iResponse = MessageBox.Show("You have unsaved changes for this position. Do you want to save them before closing?", _
                        TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, _
                        MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If iResponse = System.Windows.Forms.DialogResult.Cancel Then
                e.Cancel = True
                Exit Sub
            End If
            If iResponse = System.Windows.Forms.DialogResult.Yes Then
                Save()
                If Not _booRecordUpdated Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If

        ' Each handler is removed in its own Try, so a failure on one textbox does not stop the
        ' rest from being unhooked.
        Try
            RemoveHandler dtpBoardApprMaskedTB.TextChanged, AddressOf dtpBoardApprDateTextChanged
        Catch ex As Exception
        End Try
        Try
            RemoveHandler dtpPosStartMaskedTB.TextChanged, AddressOf dtpPosStartTextChanged
        Catch ex As Exception
        End Try
        Try
            RemoveHandler dtpPosEndMaskedTB.TextChanged, AddressOf dtpPosEndTextChanged
        Catch ex As Exception
        End Try
        Try
            RemoveHandler dtpAppOpenMaskedTB.TextChanged, AddressOf dtpAppOpenTextChanged
        Catch ex As Exception
        End Try
        Try
            RemoveHandler dtpAppCloseMaskedTB.TextChanged, AddressOf dtpAppCloseTextChanged
        Catch ex As Exception
        End Try

        Try
            RemoveHandler dtpBoardApprMaskedTB.LostFocus, AddressOf dtpBoardApprDateLostFocus
        Catch ex As Exception
        End Try
        Try
            RemoveHandler dtpPosStartMaskedTB.LostFocus, AddressOf dtpPosStartLostFocus
        Catch ex As Exception
        End Try
        Try
            RemoveHandler dtpPosEndMaskedTB.LostFocus, AddressOf dtpPosEndLostFocus
        Catch ex As Exception
        End Try
        Try
            RemoveHandler dtpAppOpenMaskedTB.LostFocus, AddressOf dtpAppOpenLostFocus
        Catch ex As Exception
        End Try
        Try
            RemoveHandler dtpAppCloseMaskedTB.LostFocus, AddressOf dtpAppCloseLostFocus
        Catch ex As Exception
        End Try

        ' When Load rejects access it closes while _FormIsLoading is still True, so the placement
        ' saved by an earlier session is not overwritten.
        If Not _FormIsLoading Then
            SaveSettings()
        End If

        e.Cancel = False
    End Sub

    Private Sub frmDAPNMF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.DebugToolStripMenuItem.Visible = False

        _FormIsLoading = True

        ' The MaskedTB references are kept in fields so that FormClosing removes the handlers from
        ' the same instances they were added to.
        dtpBoardApprMaskedTB = dtpBoardApprDate.MaskedTB
        dtpPosStartMaskedTB = dtpPosStart.MaskedTB
        dtpPosEndMaskedTB = dtpPosEnd.MaskedTB
        dtpAppOpenMaskedTB = dtpAppOpen.MaskedTB
        dtpAppCloseMaskedTB = dtpAppClose.MaskedTB

        AddHandler dtpBoardApprMaskedTB.TextChanged, AddressOf dtpBoardApprDateTextChanged
        AddHandler dtpPosStartMaskedTB.TextChanged, AddressOf dtpPosStartTextChanged
        AddHandler dtpPosEndMaskedTB.TextChanged, AddressOf dtpPosEndTextChanged
        AddHandler dtpAppOpenMaskedTB.TextChanged, AddressOf dtpAppOpenTextChanged
        AddHandler dtpAppCloseMaskedTB.TextChanged, AddressOf dtpAppCloseTextChanged
        'New event hdlr
        AddHandler dtpBoardApprMaskedTB.LostFocus, AddressOf dtpBoardApprDateLostFocus
        AddHandler dtpPosStartMaskedTB.LostFocus, AddressOf dtpPosStartLostFocus
        AddHandler dtpPosEndMaskedTB.LostFocus, AddressOf dtpPosEndLostFocus
        AddHandler dtpAppOpenMaskedTB.LostFocus, AddressOf dtpAppOpenLostFocus
        AddHandler dtpAppCloseMaskedTB.LostFocus, AddressOf dtpAppCloseLostFocus

        ' General access is checked first, then the right matching the current mode. Each failure
        ' shows a message, closes the form and leaves Load early.
        If Not _USERSEC_PP0022.AccessOK Then
            MessageBox.Show("You do not have access to this screen.", TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Exit Sub
        End If

        If Me.Mode = DATA_FORM_MODE.ADD_MODE AndAlso Not _USERSEC_PP0022.AddOK Then
            MessageBox.Show("You do not have access to add a position.", TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Exit Sub
        End If

        If Me.Mode = DATA_FORM_MODE.INSPECT_MODE AndAlso Not _USERSEC_PP0022.InspectOK Then
            MessageBox.Show("You do not have access to inspect a position.", TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Exit Sub
        End If

        ' A change request without change rights falls back to inspect when the user may inspect,
        ' and closes the form otherwise.
        If Me.Mode = DATA_FORM_MODE.CHANGE_MODE AndAlso Not _USERSEC_PP0022.ChangeOK Then
            If Not _USERSEC_PP0022.InspectOK Then
                MessageBox.Show("You do not have access to inspect or change a position.", TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            Else
                Me.Mode = TELTANORSystem.ConstantsAndStructures.DATA_FORM_MODE.INSPECT_MODE

            End If
        End If

        ' On servers whose data type is not "QDBI", the add-allocation menu and toolbar items are
        ' hidden and the functions tab is removed.
        If EntryPoint._MySocketProxy.ServerDataType <> "QDBI" Then
            Me.tsmAddAllocation.Visible = False
            Me.tsSepAddAllocation.Visible = False
            Me.tsmAddAllocation1.Visible = False
            Me.tsSepAddAllocation1.Visible = False

            Me.tsbAddAllocation.Visible = False
            TabAddresses.TabPages.Remove(tabFunctions)
        End If


        ' The selected row key from the main form drives CurrentDistrict and both year properties,
        ' so it must be set before the placement control is configured.
        _CurrentKey = EntryPoint._mainForm.GetRowKeyValue
        SetMyYear()
        SetMyDistrict()

        Placement1.Mode = modGlobal.PlacementMode.Enhanced
        Placement1.District = CurrentDistrict
        Placement1.FiscalYear = Me.CurrentYear2Digits
        Placement1.Title = "Placement"

        grdMain.FileSaveLocation = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.TELTANORPathDataQCCUser & "\temp\"
        StartBackgroundWorker()
        LoadProgramOptionRecord()

        FormatMainGrid()
        ClearScreen()
        GetMasterFiles()
        EnableDisableGrid()

        ' The flag set here is read by ApplySettings, which widens the form for the functions tab,
        ' so it must be set before ApplySettings runs.
        If EntryPoint._MySocketProxy.ServerDataType = "QDBI" Then
            _FunctionsTabIsEnabled = True
        Else
            _FunctionsTabIsEnabled = False
            Me.tabFunctions.Text = ""
            Me.ImageList1.Images.Add("FunctionsGray", My.Resources.FunctionsGray)
            Me.tabFunctions.ImageKey = "FunctionsGray"
        End If
        EnableFunctionsGrid()

        CreatePosAllocationDataset()

        ReqFieldHighLighter()
        ApplySettings()
        Try
            Me.StandardToolStripMenuItem.PerformClick()
        Catch ex As Exception
        End Try
        ' The start tab is the first one the user may see, in this order: description,
        ' requirements, accounts, benefits, and otherwise approval.
        Try
            Dim startTabPage As TabPage = Nothing
            If _USERSEC_PP0022.DescriptionOK Then
                startTabPage = Me.tabDesc
            ElseIf _USERSEC_PP0022.RequirementScreenOK Then
                startTabPage = Me.tabReq1
            ElseIf _USERSEC_PP0022.AccountScreenOK Then
                startTabPage = Me.tabAccounts
            ElseIf _USERSEC_PP0022.BenefitsOK Then
                startTabPage = Me.tabBenefits
            Else
                startTabPage = Me.tabApproval
            End If

            TabAddresses.SelectedTab = startTabPage
        Catch ex As Exception
        End Try

        ' The flag is cleared before the final EnableDisableFields, so field enabling is computed
        ' for the fully loaded form.
        _FormIsLoading = False

        EnableDisableFields()

    End Sub

    ''' <summary>
    ''' Location is applied only when both saved coordinates are numeric. The top is clamped to the
    ''' working area, and on a single screen a left edge past the working area's right edge is
    ''' reset. Example: working area X=0, Width=1920 and saved X=2000 give Left=0.
    ''' </summary>
    Private Sub ApplySettings()
        Dim s As String
        If IsNumeric(frmDAPNMFSettings_LocationX) AndAlso IsNumeric(frmDAPNMFSettings_LocationY) Then
            Me.Location = New Point(CInt(frmDAPNMFSettings_LocationX), CInt(frmDAPNMFSettings_LocationY))
            If Me.Top < My.Computer.Screen.WorkingArea.Y Then
                Me.Top = My.Computer.Screen.WorkingArea.Y
            End If
            If GetScreenCount() <= 1 Then
                If Me.Left >= My.Computer.Screen.WorkingArea.X + My.Computer.Screen.WorkingArea.Width Then
                    Me.Left = My.Computer.Screen.WorkingArea.X
                End If
            End If
        End If
        If IsNumeric(frmDAPNMFSettings_SizeW) AndAlso IsNumeric(frmDAPNMFSettings_SizeH) Then
            Me.Size = New Size(CInt(frmDAPNMFSettings_SizeW), CInt(frmDAPNMFSettings_SizeH))
        End If

        Me._ReloadAfterUpdate = frmDAPNMFSettings_ReloadAfterUpdate
        Me.tsmReloadAfterUpdate.Checked = frmDAPNMFSettings_ReloadAfterUpdate

        ' Runs after the saved size is applied, so with the functions tab the width is at least
        ' 1060 whatever was saved.
        If _FunctionsTabIsEnabled = True AndAlso Me.Width < 1060 Then
            Me.Width = 1060
        End If

        s = frmDAPNMFSettings_WindowState

        Select Case s
            Case FormWindowState.Normal.ToString
                Me.WindowState = FormWindowState.Normal
            ' A saved minimized state is restored as Normal, so the form never reopens minimized.
            Case FormWindowState.Minimized.ToString
                Me.WindowState = FormWindowState.Normal
            Case FormWindowState.Maximized.ToString
                Me.WindowState = FormWindowState.Maximized
        End Select
    End Sub

    ''' <summary>
    ''' Falls back to 1 when the screen list cannot be read, so ApplySettings then uses the
    ''' single-screen check.
    ''' </summary>
    Private Function GetScreenCount() As Integer
        Dim i As Integer = 1
        Try
            i = System.Windows.Forms.Screen.AllScreens.Length
        Catch ex As Exception
            i = 1
        End Try
        Return i
    End Function

    Private Sub SaveSettings()

        ' The state is recorded before the form is forced to Normal, so the location and size
        ' saved next are the restored bounds, not the maximized ones. ApplySettings then reapplies
        ' the saved state.
        frmDAPNMFSettings_WindowState = Me.WindowState.ToString
        Me.WindowState = FormWindowState.Normal
        frmDAPNMFSettings_LocationX = Me.Location.X.ToString
        frmDAPNMFSettings_LocationY = Me.Location.Y.ToString
        frmDAPNMFSettings_SizeW = Me.Size.Width.ToString
        frmDAPNMFSettings_SizeH = Me.Size.Height.ToString
        frmDAPNMFSettings_ReloadAfterUpdate = Me._ReloadAfterUpdate

    End Sub


#End Region

#End Region

End Class
