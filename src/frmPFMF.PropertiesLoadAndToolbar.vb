Partial Public Class frmPFMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Controls"

#End Region

#Region "Fields"

    'Purpose: each edit routine contains a procedure which will look for this variable and set it to true while the 
    'form is loading up the data.  This variable will prevent the dirty variable from being set while the form is busy 
    'loading the data        
    Private _FormLoading As Boolean = False
    Private _ModeAddNoPreload As Boolean = False 'PURPOSE:  Used to let us know if we are going into add mode and NOT doing the clear form which auto loads up the next record.  This occurs from the UpdateRecord routine
    Private _LastVerifyError As String = ""

    ' PURPOSE: This holds the agenda dropdown list values.
    ' HOW TO POPULATE DROPDOWN DATA WILL DIFFER FOR EACH APPLICATION
    Private _Agenda As DataTable = New DataTable("_Agenda")
    'PURPOSE:  Holds the PAF Category records, help populate the PAF Category dropdown list
    Private _PAFCategory As DataTable = New DataTable("_PAFCategory")
    'PURPOSE:  Holds the items from the PAF Dictionary record to be used to populate the field comboboxes
    Private _PAFDictionary As DataTable = New DataTable("_PAFDictionary")
    'PURPOSE:  We need a current format field because it is possible they will select a format that they don't have enough lines for.
    'This string will hold the current format so that we can always revert to it if needed
    'Its value will be placed in sequence 1 level 5 and it will be verified on every save to make sure we are always
    'looking at this as the header of the record
    Private _CurrentFormat As String = ""
    Private _boofromDelete As Boolean = False
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Properties"

    Public Property Dirty() As Boolean
        Get
            Return (_Dirty)
        End Get
        Set(ByVal value As Boolean)
            Try

                'current implementation is that if in lookup mode, can never get dirty value..
                If _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.LOOKUP_MODE Then
                    value = False
                End If
                _Dirty = value

                ' The flag is already stored at this point; a missing status strip or DirtyPanel
                ' only skips the "*" indicator.
                If _SSManager Is Nothing Then Exit Property
                If _SSManager.UpperStatusStrip.Items("DirtyPanel") Is Nothing Then Exit Property
                'I put an * in the status bar when the form is dirty
                If _Dirty Then
                    _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                Else
                    _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                End If

            Catch ex As Exception

            End Try

        End Set
    End Property

    Public Property Title() As String
        Get
            Return (_MyTitle)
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
    ''' <summary>
    ''' This row index is passed to every first/previous/next/last call on the main form.
    ''' </summary>
    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(ByVal value As Integer)
            _InitialRow = value
        End Set
    End Property

    Friend Property MasterFile As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal value As CMasterfile)

            _MasterFile = value

            ' The title is changed only when SecurityID is present; otherwise the earlier title is
            ' kept. Both parts are trimmed: "ABC " and " 12" give "ABC (12)".
            If Not value.SecurityID Is Nothing Then
                Title = Trim(value.Description) & " (" & Trim(value.SecurityID) & ")"
            End If

        End Set
    End Property

    Friend Property Mode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal value As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
            _Mode = value
        End Set
    End Property

#End Region

    Private Sub frmPFMF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' The user is asked only when there are changes in add or edit mode; answering No cancels
        ' the close.
        If Dirty Then
            If _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Or _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.EDIT_MODE Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & _
                               "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        e.Cancel = True  'kills the event
                    End If
                End If
            End If
        End If

        ' Settings are saved even when the close has just been cancelled.
        SaveSettings()
    End Sub

    Private Sub frmPFMF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Processing that should happen every time the form is displayed goes here.
        'If it just happens once, then it should be in the initialization section of IAppGateway.CreateInstance
        LoadSettings()
        SetUpStatusStrips()
        SetupIcons()
        ' The drop-down data sources are bound before any record is fetched.
        LoadHardCodedDropDowns()
        LoadMasterFiles()

        If _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
            ' In add mode with preload, an existing record is loaded as the starting point, so the
            ' label reads "Using Code:". With ModeAddNoPreload set, the record fetch is skipped
            ' and the form opens empty.
            If ModeAddNoPreload = False Then
                lblSiblings.Text = "Using Code:"
            End If
        End If

        If _Mode <> TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE OrElse _
            ModeAddNoPreload = False Then
            GetComplicatedMasterFileRecord()
        End If

        EnableDisableFields()

    End Sub

#Region "Override Form Routines"

    Private Function LoadHardCodedDropDowns() As String
        Dim x As System.Data.DataRow

        ' Columns are added on every call, so this runs once per form instance. A second call
        ' would hit duplicate column names even though the rows are cleared.
        With _Agenda
            .Clear()
            .Columns.Add("Value", System.Type.GetType("System.String"))
            .Columns.Add("Description", System.Type.GetType("System.String"))
            ' Clone copies only the Value/Description columns, not the rows, so the category and
            ' dictionary tables share the agenda schema but start empty. This is why the form's
            ' Load calls this method before LoadMasterFiles.
            _PAFCategory = _Agenda.Clone
            _PAFDictionary = _Agenda.Clone


            x = .NewRow
            x("Value") = ""
            x("Description") = ""
            .Rows.Add(x)

            'NOTE:  It looks like this is not being used.  Current Agenda # in pac7obd has spaces in field1 instead of agenda numbers
            'Purpose:  the purpose of the drop down is to be used in the job log event details.
            'Purpose:  Note that agenda numbers don't need to start with 0 

            For x2 As Integer = 0 To 50
                x = .NewRow
                ' Values are two-digit, zero-padded text: 0 gives "00", 7 gives "07", 50 gives
                ' "50". With the leading blank row the list holds 52 entries.
                x("Value") = x2.ToString.PadLeft(2, "0"c)
                x("Description") = x2.ToString.PadLeft(2, "0"c)
                .Rows.Add(x)
            Next

        End With

        'current implementation is that agenda# appears first on the form.
        'If value must be unique insetads of simply selected from list, can remove all the blank choices

        qcmbBoardAgenda.DataSource = _Agenda
        qcmbBoardAgenda.DisplayMember = "Description"
        qcmbBoardAgenda.ValueMember = "Value"

        ' An empty string means nothing failed.
        Return ""
    End Function

    Private Function LoadMasterFiles() As String

        'Purpose:  We need to load up the format dropdown and the PAF category dropdown.
        Dim strMasterFiles() As String = GlobalServerCalls.CallForMasterFileData("PA  ", TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo, "", "", "", "", "", True)
        Dim I As Integer
        Dim dr As DataRow

        ' A blank first row lets the category be left unselected.
        dr = _PAFCategory.NewRow
        dr.Item("Value") = ""
        dr.Item("Description") = ""
        _PAFCategory.Rows.Add(dr)

        ' The strings are sorted before filtering, so the category list follows the sorted order.
        ' An empty result gives UBound of -1 and adds only the blank row.
        Array.Sort(strMasterFiles)
        For I = 0 To UBound(strMasterFiles)
            If Mid(strMasterFiles(I), 1, 1) = "D" Then
                dr = _PAFCategory.NewRow
                ' The category value is characters 4 and 5; the description joins those with " - "
                ' and characters 6 to 35.
                dr.Item("Value") = Mid(strMasterFiles(I), 4, 2)
                dr.Item("Description") = Mid(strMasterFiles(I), 4, 2) & " - " & Mid(strMasterFiles(I), 6, 30)
                _PAFCategory.Rows.Add(dr)
            End If
        Next
        qcmbPAFCategory.DataSource = _PAFCategory
        qcmbPAFCategory.DisplayMember = "Description"
        qcmbPAFCategory.ValueMember = "Value"

        'PAF DICTIONARY
        strMasterFiles = GlobalServerCalls.CallForMasterFileData("PD  ", TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo, "", "", "", "", "", True)

        dr = _PAFDictionary.NewRow
        dr.Item("Value") = ""
        dr.Item("Description") = ""
        _PAFDictionary.Rows.Add(dr)

        ' The fixed entries follow the blank row and come before the sorted dictionary items, so
        ' they always head the list.
        dr = _PAFDictionary.NewRow
        dr.Item("Value") = "*DATA"
        dr.Item("Description") = ""
        _PAFDictionary.Rows.Add(dr)

        dr = _PAFDictionary.NewRow
        dr.Item("Value") = "*TEXT"
        dr.Item("Description") = ""
        _PAFDictionary.Rows.Add(dr)

        'Note that if the user is authorized to use a free text field on the PAF, we will list it here
        If UserSecurityManager.USERSEC_GUIPAFCO.FreeText = True Then
            'Purpose:  Ideally this should
            'come off of M_PAF_CODES
            dr = _PAFDictionary.NewRow
            dr.Item("Value") = "$FREETEXT"
            dr.Item("Description") = ""
            _PAFDictionary.Rows.Add(dr)
        End If

        Array.Sort(strMasterFiles)
        For I = 0 To UBound(strMasterFiles)
            If Mid(strMasterFiles(I), 1, 1) = "D" Then
                dr = _PAFDictionary.NewRow
                ' Mid is 1-based: the key is characters 2 to 17 and the description characters 18
                ' to 47, both trimmed. Only strings starting with "D" are used.
                dr.Item("Value") = Trim(Mid(strMasterFiles(I), 2, 16))
                dr.Item("Description") = Trim(Mid(strMasterFiles(I), 18, 30))
                _PAFDictionary.Rows.Add(dr)
            End If
        Next

        ' Each field combo gets its own copy of the dictionary. Combos bound to one shared table
        ' in the same binding context would share a position, so picking a field in one would
        ' change all six.
        For i = 0 To 5
            Dim strTemp As String = "qcmbField" & (i + 1).ToString
            ' The loop covers qcmbField1 to qcmbField6 inside GroupBox1 only; a combo with one of
            ' these names that is not in GroupBox1 is skipped.
            If GroupBox1.Controls.ContainsKey(strTemp) Then
                Dim dt As New DataTable
                dt = _PAFDictionary.Copy
                With CType(GroupBox1.Controls(strTemp), TELTANORSystem.GUI.Controls.TELTANORComboBox)
                    .DataSource = dt
                    ' The field combos both show and store the dictionary key, so the description
                    ' column is never displayed here.
                    .DisplayMember = "Value"
                    .ValueMember = "Value"
                End With
            End If
        Next i

        Return "" 'nothing has failed  
    End Function

    Private Sub tsbSave_Click(sender As Object, e As EventArgs) Handles mnuSave.Click, tsbSave.Click

        ' The wait cursor doubles as a re-entry guard: a second click while a handler is still
        ' running is ignored. Finally restores the cursor on every exit path, including the
        ' lookup-mode Exit Sub.
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor

            'IGNORE IF IN LOOKUP MODE
            If _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.LOOKUP_MODE Then Exit Sub

            DisplayMessage("")
            SaveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, _MyTitle)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click, tsbExit.Click

        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor

            Me.Close()
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub tsbClear_Click(sender As Object, e As EventArgs) Handles mnuClear.Click, tsbClear.Click

        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor
            ClearScreen()
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles mnuDelete.Click, tsbDelete.Click

        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor

            'IGNORE IF IN LOOKUP MODE
            If _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.LOOKUP_MODE Then Exit Sub
            ' The flag is True only for the length of this SaveData call, which is how SaveData
            ' can tell a delete request from a save.
            _boofromDelete = True   'NOTE THAT SAVE DATA, FIRST THING, SETS THIS TO FALSE - THUS SETTING MEANS DELETE IS ONGOING
            ' This doesn't actually do a delete here, since the SaveData() validates first
            SaveData()
            _boofromDelete = False 'Not really needed
        Catch ex As Exception
            _boofromDelete = False
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, _MyTitle)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbFirst_Click(sender As Object, e As EventArgs) Handles mnuFirst.Click, tsbFirst.Click

        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor
            ' The abandon prompt appears only in add or edit mode with unsaved changes; answering
            ' No leaves the current record untouched.
            If _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE OrElse _
               _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.EDIT_MODE Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & _
                              "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If

            ' While this is True, change events raised by setting cboSiblings and loading the
            ' record must not mark the form dirty. The Finally resets it even if loading fails.
            _FormLoading = True
            Dim t As String = CType(_mainForm, _IMainForm).GoToFirstRow(InitialRow)
            ' A blank key means there is no row to move to, and the current record stays on
            ' screen.
            If t.Trim <> "" Then
                cboSiblings.SelectedValue = t
                GetComplicatedMasterFileRecord()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, _MyTitle)

        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try

    End Sub

    Private Sub tsbPrevious_Click(sender As Object, e As EventArgs) Handles mnuPrevious.Click, tsbPrevious.Click

        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor

            If _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE OrElse _
               _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.EDIT_MODE Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & _
                              "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If

            _FormLoading = True
            Dim t As String = CType(_mainForm, _IMainForm).GoToPreviousRow(InitialRow)
            If t.Trim <> "" Then
                cboSiblings.SelectedValue = t
                GetComplicatedMasterFileRecord()
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, _MyTitle)

        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try

    End Sub

    Private Sub tsbNext_Click(sender As Object, e As EventArgs) Handles mnuNext.Click, tsbNext.Click

        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor

            If _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE OrElse _
               _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.EDIT_MODE Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & _
                               "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If

            _FormLoading = True
            Dim t As String = CType(_mainForm, _IMainForm).GoToNextRow(InitialRow)
            If t.Trim <> "" Then
                cboSiblings.SelectedValue = t
                GetComplicatedMasterFileRecord()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, _MyTitle)

        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try

    End Sub

    Private Sub tsbLast_Click(sender As Object, e As EventArgs) Handles mnuLast.Click, tsbLast.Click

        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor

            If _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE OrElse _
               _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.EDIT_MODE Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & _
                              "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If


            _FormLoading = True
            Dim t As String = CType(_mainForm, _IMainForm).GoToLastRow(InitialRow)
            If t.Trim <> "" Then
                cboSiblings.SelectedValue = t
                GetComplicatedMasterFileRecord()
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, _MyTitle)

        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try

    End Sub

    Private Sub tsbPrintScreen_Click(sender As Object, e As EventArgs) Handles mnuPrintScreen.Click, tsbPrintScreen.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            TELTANORSystem.TELTANORNetBase.TELTANORFormPrinter.PrintForm(Me, True, True)
        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region


End Class
