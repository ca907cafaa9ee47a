' Holds the state and setup logic of a master-file form. Its properties derive the district and
' year from the current record key, limit the editing mode to the user's security rights, show an
' unsaved-changes marker on the status strip and build the title from the master file. The
' parameterless constructor initializes security, date pickers, status strips and icons, and
' starts the form in view mode. The overloaded constructor then passes the requested mode through
' the Mode setter. When the form closes, unsaved changes lead to a save-or-cancel prompt, the
' date-picker text handlers are detached and settings are saved.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Databases
Imports TELTANORSystem.GUI
Imports TELTANORSystem.Classes
Partial Public Class frmDAPMF
    Implements _IComplicatedMasterFile
    Private _frmDAPMFResize As Boolean 'sets a flag when the form is being resized
    Private _OrganizationLevel As String = ""
    Private _intAccountRecord As Integer = 0
    Private WithEvents _XDSCB As New MyXDSCallBack
    ''' <summary>
    ''' In ADD mode, or when the key is blank, the user's own district is used; otherwise it is the
    ''' first two characters of the key, so a key starting "0524" gives "05". Each read also stores
    ''' the result in _CurrentDistrict.
    ''' </summary>
    Private ReadOnly Property CurrentDistrict As String
        Get
            Dim strDistrict As String
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD Then
                strDistrict = TELTANORClass.UserDiNo
            ElseIf _CurrentKey.Trim() = "" Then
                strDistrict = TELTANORClass.UserDiNo
            Else
                strDistrict = Mid(_CurrentKey, 1, 2)
            End If
            _CurrentDistrict = strDistrict
            Return strDistrict
        End Get
    End Property
    ''' <summary>
    ''' Unlike the district, ADD mode does not force the user's year; only a blank key does. A key
    ''' starting "0524" yields "24", and that value is also stored in _CurrentYear2Digits.
    ''' </summary>
    Private ReadOnly Property CurrentYear2Digits As String
        Get
            Dim strYear As String
            If _CurrentKey.Trim() = "" Then
                strYear = TELTANORClass.UserYear
            Else
                strYear = Mid(_CurrentKey, 3, 2)
            End If
            _CurrentYear2Digits = strYear
            Return strYear
        End Get
    End Property
    ''' <summary>
    ''' Uses the same two key characters as CurrentYear2Digits, widened through getFullYear, and
    ''' stores the result in _CurrentYear4Digits.
    ''' </summary>
    Private ReadOnly Property CurrentYear4Digits As String
        Get
            Dim strYear As String
            If _CurrentKey.Trim() = "" Then
                strYear = getFullYear(TELTANORClass.UserYear)
            Else
                strYear = getFullYear(Mid(_CurrentKey, 3, 2))
            End If
            _CurrentYear4Digits = strYear
            Return strYear
        End Get
    End Property
    Public Property ModeAddNoPreload As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
    Public Property InitialRow As Integer Implements _IComplicatedMasterFile.InitialRow
    Friend Property MasterFile As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(value As CMasterfile)
            _MasterFile = value
            ' The title changes only when SecurityID is set; otherwise the previous title stays.
            If Not value.SecurityID Is Nothing Then
                Me.Title = Trim(value.Description) & " (" & Trim(value.SecurityID) & ")"
            End If
        End Set
    End Property
    Friend Property Mode As TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(datamode As TELTANOREnumerations.DATA_FORM_MODE)
            ' ADD or CHANGE is downgraded to VIEW when the PP0020 rights lack AddOK or ChangeOK.
            ' For example, a CHANGE request from a user without ChangeOK stores VIEW and passes
            ' VIEW to SetFormMode and EnableDisableGrid.
            Select Case datamode
                Case TELTANOREnumerations.DATA_FORM_MODE.ADD
                    If Not _USERSEC_PP0020.AddOK Then datamode = TELTANOREnumerations.DATA_FORM_MODE.VIEW
                Case TELTANOREnumerations.DATA_FORM_MODE.CHANGE
                    If Not _USERSEC_PP0020.ChangeOK Then datamode = TELTANOREnumerations.DATA_FORM_MODE.VIEW
                Case TELTANOREnumerations.DATA_FORM_MODE.VIEW
            End Select
            _Mode = datamode
            SetFormMode(datamode)
            EnableDisableGrid()

        End Set
    End Property
    Public Property Dirty As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal value As Boolean)
            Try
                ' A view-mode form can never be marked dirty, so closing it never prompts to save.
                ' Any failure while updating the status-strip marker is ignored.
                If _Mode = TELTANOREnumerations.DATA_FORM_MODE.VIEW Then value = False
                _Dirty = value
                If Not _SSManager Is Nothing Then
                    If Not _SSManager.UpperStatusStrip.Items("DirtyPanel") Is Nothing Then
                        If _Dirty = True Then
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
    Public Property Title As String
        Get
            Return _MyTitle
        End Get
        Set(ByVal value As String)
            _MyTitle = value
        End Set
    End Property
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _USERSEC_PP0020.Initialize()
        _USERSEC_POSOLAP.Initialize()

        ' The date pickers and status strips are prepared here, before any mode is applied, so
        ' SetFormMode and the Dirty marker find them ready.
        ChangeDatePickerStyle(Me, TELTANOREnumerations.TELTANORDatePickerStyle.BorderlessControl)
        ClearDates(Me)
        SetUpStatusStrips()
        Call SetupIcons()
        tsmSearchForEmployees.Enabled = False
        tsbSearchForEmployees.Enabled = False
        ' The field is assigned directly, which skips the security check, SetFormMode and
        ' EnableDisableGrid; the overloaded constructor applies a mode through the property
        ' instead.
        _Mode = TELTANOREnumerations.DATA_FORM_MODE.VIEW
        DisplayUsersec(_USERSEC_PP0020.ToString)
    End Sub
    Public Sub New(ByVal datamode As TELTANOREnumerations.DATA_FORM_MODE)
        Me.New()
        Mode = datamode


    End Sub
    Private Sub frmDAPMF_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancel keeps the form open. Yes saves, and keeps the form open if _booRecordUpdated
        ' shows the save did not succeed. No falls through and discards the changes.
        If Dirty = True Then
            Dim intResponse As System.Windows.Forms.DialogResult
            intResponse = MessageBox.Show("You have unsaved changes for this position. Do you want to save them before closing?", _
                   TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, System.Windows.Forms.MessageBoxButtons.YesNoCancel, _
                           System.Windows.Forms.MessageBoxIcon.Question)
            If intResponse = System.Windows.Forms.DialogResult.Cancel Then
                e.Cancel = True
                _FormClosing = False
                Exit Sub
            ElseIf intResponse = System.Windows.Forms.DialogResult.Yes Then
                Save()
                If Not _booRecordUpdated Then
                    e.Cancel = True
                    _FormClosing = False
                    Exit Sub
                End If
            End If
        End If
        'remove all the handles for the datepickers. I don't know why it yelled every time I exited the form
        Try
            ' Each handler is removed in its own Try so that one failure does not skip the rest or
            ' SaveSettings.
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
        ' Runs on every close that was not cancelled above, including one where the changes were
        ' discarded.
        Call SaveSettings()
        e.Cancel = False
    End Sub
End Class
