' Holds the edit-state properties, the load sequence and the toolbar and menu handlers for a
' master-file maintenance form. On load it reads settings, builds the status strips, icons and
' lookup tables, and fetches the current record unless the form is adding with no preload. Each
' toolbar handler uses the wait cursor as a busy flag: it exits if the cursor is already the wait
' cursor, sets it while working, and restores it in Finally. The navigation handlers ask before
' discarding unsaved edits, get the next key from the main form, select it in cboSiblings and
' reload the record. Delete goes through Save with _boofromDelete raised.
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.Databases
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.TELTANORNetBase

Partial Public Class frmCRMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region " Member vars and props"

#Region " Implementation "

    ''' <summary>
    ''' Set to True by the navigation handlers while they select a new key and reload, and set back
    ''' to False in their Finally blocks.
    ''' </summary>
    Private _FormLoading As Boolean = False

    ''' <summary>
    ''' When this is True in ADD_MODE, Load skips GetComplicatedMasterFileRecord and leaves the
    ''' lblSiblings text unchanged.
    ''' </summary>
    Private _ModeAddNoPreload As Boolean = False

    Private _Credential As M_CREDENTIAL = New M_CREDENTIAL()
    Private _LastVerifyError As String = ""
    Private _CurrentFormat As String = ""

    Private _Subjects As DataTable = New DataTable("_Subjects")
    Private _CertLevel As DataTable = New DataTable("_CertLevel")
    Private _CertType As DataTable = New DataTable("_CertType")

    ''' <summary>
    ''' Raised only around the Save call in the delete handler, and lowered after Save returns.
    ''' </summary>
    Private _boofromDelete As Boolean = False
#End Region

    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal Value As Boolean)
            Try
                ' In NONE mode the form can never be dirty, so any incoming value is forced to
                ' False before it is stored.
                If Mode = TELTANOREnumerations.DATA_FORM_MODE.NONE Then
                    Value = False
                End If
                _Dirty = Value

                ' The flag is already stored by this point, so a missing manager or DirtyPanel
                ' item only skips the "*" marker. Exceptions are swallowed, so setting Dirty never
                ' throws.
                If _SSManager Is Nothing Then Exit Property
                If _SSManager.UpperStatusStrip.Items.Item("DirtyPanel") Is Nothing Then Exit Property

                If _Dirty Then
                    _SSManager.UpperStatusStrip.Items.Item("DirtyPanel").Text = "*"
                Else
                    _SSManager.UpperStatusStrip.Items.Item("DirtyPanel").Text = ""
                End If
            Catch exc As Exception
            End Try
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _MyTitle
        End Get
        Set(ByVal Value As String)
            _MyTitle = Value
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

    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(ByVal Value As Integer)
            _InitialRow = Value
        End Set
    End Property

    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal Value As CMasterfile)
            _MasterFile = Value
            ' Value is dereferenced, so assigning Nothing throws here. For example, Description
            ' "Pay Codes " and SecurityID " PC1" give the title "Pay Codes (PC1)".
            If Not Value.SecurityID Is Nothing Then
                Title = Trim(Value.Description) + " (" + Trim(Value.SecurityID) + ")"
            End If
        End Set
    End Property

    Friend Property Mode() As TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal Value As TELTANOREnumerations.DATA_FORM_MODE)
            _Mode = Value
        End Set
    End Property

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

#Region " Form events "
    Private Sub frmCRMF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only edit and add modes prompt, and answering No cancels the close. SaveSettings still
        ' runs in every case, even when the close is cancelled.
        If Dirty Then
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.EDIT_MODE OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
                If Dirty AndAlso MsgBox("The data on the form has been changed." + vbNewLine _
                        + "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    e.Cancel = True

                End If
            End If

        End If
        SaveSettings()
    End Sub

    Private Sub frmCRMF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Runs in this order: settings, status strips and icons first, then BuildDataTables before
        ' the two lookup fetches and the hard-coded drop-downs, and EnableDisableFields last.
        LoadSettings()
        SetUpStatusStrips()
        SetupIcons()
        BuildDataTables()
        GetCertLevels()
        GetCertTypes()
        LoadHardCodedDropDowns()

        ' ADD_MODE with preload relabels the sibling combo to "Using Code:" and still fetches a
        ' record. ADD_MODE with ModeAddNoPreload fetches nothing. Every other mode fetches.
        If Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE AndAlso Not ModeAddNoPreload Then
            lblSiblings.Text = "Using Code:"
        End If
        If (Mode <> TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE OrElse Not ModeAddNoPreload) Then
            GetComplicatedMasterFileRecord()
        End If
        EnableDisableFields()
    End Sub
#End Region

#Region " Toolstrip Events "

    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSave.Click, tsbSave.Click
        ' If a handler is already running with the wait cursor, a repeated click exits at once.
        ' Finally restores the default cursor even when an exception is swallowed.
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' No save is attempted while the form is in NONE mode.
            If Mode <> TELTANOREnumerations.DATA_FORM_MODE.NONE Then
                DisplayMessage("")
                Save()
            End If
        Catch exc As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExit.Click, tsbExit.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Close raises FormClosing, which may prompt about unsaved changes and cancel the
            ' close.
            Me.Close()
        Catch exc As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuClear.Click, tsbClear.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ClearScreen()

        Catch exc As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDelete.Click, tsbDelete.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Delete shares Save's path and is marked only by this flag. Any exception from Save
            ' is swallowed by the empty Catch.
            _boofromDelete = True
            Save()
            _boofromDelete = False
        Catch exc As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFirst.Click, tsbFirst.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Same prompt as on closing. Answering No returns before _FormLoading is raised, and
            ' Finally still restores the cursor.
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.EDIT_MODE OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
                If Dirty AndAlso MsgBox("The data on the form has been changed." + vbNewLine _
                        + "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    Return
                End If
            End If
            _FormLoading = True
            Dim newKey As String

            ' The main form returns the key of the first row. A blank or whitespace-only key
            ' leaves the current record on screen.
            newKey = EntryPoint._mainForm.GoToFirstRow(1)
            If newKey.Trim <> "" Then
                ' The combo selection changes before the record is reloaded.
                cboSiblings.SelectedValue = newKey
                GetComplicatedMasterFileRecord()
            End If

        Catch exc As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrevious.Click, tsbPrevious.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The prompt behaves as in the First handler, so choosing No keeps the unsaved edits
            ' on screen.
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.EDIT_MODE OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
                If Dirty AndAlso MsgBox("The data on the form has been changed." + vbNewLine _
                        + "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    Return
                End If
            End If
            _FormLoading = True
            Dim newKey As String

            ' A blank key from GoToPreviousRow means nothing is selected or reloaded.
            newKey = EntryPoint._mainForm.GoToPreviousRow(1)
            If newKey.Trim <> "" Then
                cboSiblings.SelectedValue = newKey
                GetComplicatedMasterFileRecord()
            End If

        Catch exc As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNext.Click, tsbNext.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The prompt behaves as in the other navigation handlers.
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.EDIT_MODE OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
                If Dirty AndAlso MsgBox("The data on the form has been changed." + vbNewLine _
                        + "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    Return
                End If
            End If
            _FormLoading = True
            Dim newKey As String

            ' A blank key from GoToNextRow means nothing is selected or reloaded. Finally clears
            ' _FormLoading whether or not a row was loaded.
            newKey = EntryPoint._mainForm.GoToNextRow(1)
            If newKey.Trim <> "" Then
                cboSiblings.SelectedValue = newKey
                GetComplicatedMasterFileRecord()
            End If

        Catch exc As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

#End Region

End Class
