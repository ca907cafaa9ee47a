' Backs the master-file form with its state properties, combo-box data loading and toolbar
' handlers. On load, BuildDT gives the two lookup tables their columns, and then LoadMasterFiles
' fills them from server master-file records and binds them to the combos. After that, settings,
' status strips and icons are set up, and the dropdowns are filled from the main form's current
' grid row. The toolbar handlers share one guard: a wait cursor marks the form busy, and each
' handler's Finally block resets it. Dirty feeds both the status-strip marker and the
' abandon-changes prompts.
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.Routines
Imports TELTANORSystem.TELTANORNetBase

Partial Public Class frmASMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Private Declarations"
    ''' <summary>
    ''' Set True before the combos are bound and during first-row navigation; tsbFirst_Click clears
    ''' it in its Finally block.
    ''' </summary>
    Private _FormLoading As Boolean = False
    Private _DDLoading As Boolean = False
    ''' <summary>
    ''' When True in Add_Record mode, Load leaves the dropdowns unfilled instead of copying the
    ''' selected grid row.
    ''' </summary>
    Private _ModeAddNoPreload As Boolean = False

#End Region

#Region " Web Form Designer Generated Code "

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region "Properties"
    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(Value As Boolean)
            Try
                ' In View_Only mode any assignment is forced to False, so a read-only form is
                ' never shown as changed.
                If Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.View_Only Then Value = False
                _Dirty = Value
                ' The flag is stored before this check, so setting Dirty before the status strips
                ' exist still works and just skips the display update.
                If _SSManager Is Nothing Then Return

                ' Looking up a missing key returns Nothing, so a strip without a DirtyPanel item
                ' is left alone.
                If Not _SSManager.UpperStatusStrip.Items.Item("DirtyPanel") Is Nothing Then
                    If _Dirty Then
                        _SSManager.UpperStatusStrip.Items.Item("DirtyPanel").Text = "*"
                    Else
                        _SSManager.UpperStatusStrip.Items.Item("DirtyPanel").Text = ""
                    End If
                End If
            Catch ex As Exception
                'who cares
            End Try

        End Set
    End Property
    Public Property Title() As String
        Get
            Return _MyTitle
        End Get
        Set(Value As String)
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

#End Region

#Region "Implementation"

    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal Value As CMasterfile)
            _MasterFile = Value
            ' The title is only rebuilt when a SecurityID is present; for example, Description
            ' "Leave " with SecurityID " AS" gives "Leave (AS)".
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

#Region "Form Loading"

    Private _LeaveGroup As DataTable = New DataTable("_LeaveGroup")
    Private _RollCode As DataTable = New DataTable("_RollCode")

    Private _LastVerifyError As String = ""      'last error from a Verify

    ''' <summary>
    ''' The prompt appears only for a dirty form in Add or Update mode, and answering No cancels the
    ''' close; SaveSettings runs even when the close is cancelled.
    ''' </summary>
    Private Sub frmASMF_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Dirty Then
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.Add_Record _
            OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.Update_Record Then
                If Dirty _
                AndAlso MsgBox("The data on the form has been changed." & ControlChars.CrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    'Dont cancel this screen
                    e.Cancel = True
                End If
            End If
        End If
        SaveSettings()
    End Sub

    ''' <summary>
    ''' BuildDT must run before LoadMasterFiles, because NewRow and Item("Value") need the columns
    ''' it adds.
    ''' </summary>
    Private Sub frmASMF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        BuildDT()
        LoadMasterFiles()
        LoadDropDowns()
        LoadSettings()
        SetUpStatusStrips()
        SetupIcons()

        ' Preloading is skipped only when both conditions hold, Add_Record mode and
        ' ModeAddNoPreload; every other case fills the dropdowns.
        If Mode <> TELTANOREnumerations.DATA_FORM_MODE.Add_Record OrElse Not ModeAddNoPreload Then

            ' The key is column 0 of the main form's current grid row, and SetDropDowns uses it to
            ' position the dropdowns.
            Dim VarSaveSecID As String = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString
            SetDropDowns(VarSaveSecID)
        End If

        EnableDisableFields()

    End Sub

    Private Function LoadMasterFiles() As String
        Dim DiSpecs() As String
        Dim DR As DataRow

        ' Each returned string is one record, and only those starting with "D" become rows:
        ' characters 4-5 give the code, and up to 30 characters from position 6 give the text, so
        ' a record holding "AB" then "Annual" yields Value "AB" and Description "AB - Annual".
        DiSpecs = GlobalServerCalls.CallForMasterFileData("LG  ", TELTANORClass.UserDiNo, "", "", "", "", "", True)
        ' This blank row lets the leave-group combos show no selection; because "" sorts first
        ' under "Description asc", it stays at the top, while the roll-code list gets no blank
        ' row.
        DR = _LeaveGroup.NewRow
        DR.Item("Value") = ""
        DR.Item("Description") = ""
        _LeaveGroup.Rows.Add(DR)
        For ndx As Integer = 0 To UBound(DiSpecs)
            If Mid(DiSpecs(ndx), 1, 1) = "D" Then
                DR = _LeaveGroup.NewRow
                DR.Item("Value") = Mid(DiSpecs(ndx), 4, 2)
                DR.Item("Description") = Mid(DiSpecs(ndx), 4, 2) & " - " & Mid(DiSpecs(ndx), 6, 30)
                _LeaveGroup.Rows.Add(DR)
            End If
        Next

        _FormLoading = True
        ' GroupBox1 must contain controls named cboLeaveGroup1 through cboLeaveGroup20. Each one
        ' gets its own DataView, so they get separate binding positions and choosing a value in
        ' one does not move the others.
        For ndx As Integer = 1 To 20
            Dim DDL As TELTANORSystem.GUI.Controls.TELTANORComboBox = CType(Me.GroupBox1.Controls("cboLeaveGroup" & ndx.ToString), TELTANORSystem.GUI.Controls.TELTANORComboBox)
            DDL.DataSource = New DataView(_LeaveGroup, "", "Description asc", DataViewRowState.CurrentRows)
            DDL.ValueMember = "Value"
            DDL.DisplayMember = "Description"
        Next

        DiSpecs = GlobalServerCalls.CallForMasterFileData("RO  ", TELTANORClass.UserDiNo, "", "", "", "", "", True)
        For ndx As Integer = 0 To UBound(DiSpecs)
            If Mid(DiSpecs(ndx), 1, 1) = "D" Then
                DR = _RollCode.NewRow
                DR.Item("Value") = Mid(DiSpecs(ndx), 4, 2)
                DR.Item("Description") = Mid(DiSpecs(ndx), 4, 2) & " - " & Mid(DiSpecs(ndx), 6, 30)
                _RollCode.Rows.Add(DR)
            End If
        Next

        cboRollCode.DataSource = New DataView(_RollCode, "", "Description asc", DataViewRowState.CurrentRows)
        cboRollCode.ValueMember = "Value"
        cboRollCode.DisplayMember = "Description"

        Return ""
    End Function

    Private Function BuildDT() As String
        'creates the datatables for combos
        Dim dt As DataTable

        dt = _LeaveGroup
        dt.Columns.Add("Value")
        dt.Columns.Add("Description")

        dt = _RollCode
        dt.Columns.Add("Value")
        dt.Columns.Add("Description")
        ' Label exists only on the roll-code table, and LoadMasterFiles does not fill it.
        dt.Columns.Add("Label")

        Return ""
    End Function

    ''' <summary>
    ''' This currently does no work and always returns an empty string.
    ''' </summary>
    Private Function LoadDropDowns() As String
        Return ""
    End Function

#End Region

#Region "" 'buttons

    Private Sub tsbSave_Click(sender As Object, e As System.EventArgs) Handles mnuSave.Click, tsbSave.Click
        ' The wait cursor works as a busy flag, so a second click while a save is running is
        ' ignored.
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            ' This exit is inside the Try block, so the Finally block still restores the cursor.
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.View_Only Then Exit Sub

            ' Any earlier message is cleared before Save runs, so only messages from this save are
            ' shown.
            DisplayMessage("")  'reset

            Save()
        Catch ex As Exception
            'nothing
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub
    Private Sub tsbExit_Click(sender As Object, e As System.EventArgs) Handles mnuExit.Click, tsbExit.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            Me.Close()
        Catch ex As Exception
            'nothing
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub
    Private Sub tsbClear_Click(sender As Object, e As System.EventArgs) Handles mnuClear.Click, tsbClear.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            ClearScreen()
        Catch ex As Exception
            'nothing
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private _boofromDelete As Boolean = False
    Private Sub tsbDelete_Click(sender As Object, e As System.EventArgs) Handles mnuDelete.Click, tsbDelete.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            ' Delete goes through Save with this flag set True for the length of the call.
            _boofromDelete = True
            Save()
            _boofromDelete = False

        Catch ex As Exception
            'nothing
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub
    Private _boofromCopy As Boolean = False

    Private Sub tsbFirst_Click(sender As Object, e As System.EventArgs) Handles mnuFirst.Click, tsbFirst.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.Add_Record _
            OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.Update_Record Then
                ' Unsaved Add or Update changes are only dropped after the user confirms;
                ' answering No exits, and the Finally block still restores the cursor and resets
                ' _FormLoading.
                If Dirty _
                AndAlso MsgBox("The data on the form has been changed." & ControlChars.CrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    'Don't go to first row after all...
                    Exit Sub
                End If
            End If
            _FormLoading = True
            ' GoToFirstRow returns the key of the row it moves to; a blank result leaves the
            ' dropdowns as they were.
            Dim SSelValue As String = EntryPoint._mainForm.GoToFirstRow(0)

            If Not SSelValue.Trim = "" Then
                SetDropDowns(SSelValue)
            End If
        Catch ex As Exception
            'nothing
        Finally
            Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

#End Region

End Class
