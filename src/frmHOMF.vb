' A Windows form that shows one hospital master-file record at a time and adds, updates or deletes
' it through a server call. The caller sets MasterFile, Mode and ModeAddNoPreload, and supplies
' sibling codes through LoadSiblings. On Load the form builds its drop-down tables, fetches the
' record for the main form's current grid row and moves it onto the controls with Setdata.
' Navigation buttons and the sibling combo move the main form's grid first and then refetch from
' it, using _FormLoading so the combo's change event does not fetch a second time. Save copies the
' controls into _Hospital, packs it with district and year into a ComplexMasterFileData and sends
' it, and Delete reuses Save with a flag. Dirty tracks unsaved edits, shows them in the status
' strip and drives the prompts to abandon changes.
Option Explicit On

Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Databases.PERPAY
Imports VelriLia.modGlobal
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations

Partial Public Class frmHOMF
    Inherits Form
    Implements _IComplicatedMasterFile

    'All the properties on the Form
    Private _MasterFile As CMasterfile
    ''' <summary>
    ''' Setting a master file also builds the title used for prompts and the caption, as "Desc (X1)"
    ''' from a trimmed Description of "Desc" and SecurityID of "X1". Assign it before Load, because
    ''' SetUpStatusStrips reads the title then.
    ''' </summary>
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal Value As CMasterfile)
            _MasterFile = Value
            ' In Visual Basic a string compared with Nothing is compared as an empty string, so an
            ' empty SecurityID also leaves Title unchanged.
            If Value.SecurityID <> Nothing Then
                Title = Trim(Value.Description) & " (" & Trim(Value.SecurityID) & ")"
            End If
        End Set
    End Property

    ''' <summary>
    ''' Created in SetUpStatusStrips during Load; until then the Dirty setter only stores its value
    ''' and shows nothing.
    ''' </summary>
    Private _SSManager As TELTANORStatusStripManager
    ''' <summary>
    ''' Read by Load, EnableDisableFields, Save and every guard that prompts before discarding
    ''' edits, so the caller must set it before the form loads.
    ''' </summary>
    Private _Mode As DATA_FORM_MODE
    Private _Dirty As Boolean

    Friend Property Mode() As DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal Value As DATA_FORM_MODE)
            _Mode = Value
        End Set
    End Property

    ''' <summary>
    ''' Tracks unsaved edits. The text-change handler raises it, and a successful Save or a
    ''' completed Setdata clears it. NONE_MODE forces it to False, so a view-only form never
    ''' prompts.
    ''' </summary>
    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal Value As Boolean)

            Try
                If Mode = DATA_FORM_MODE.NONE_MODE Then Value = False
                _Dirty = Value
                If _SSManager IsNot Nothing Then
                    ' The status strip item named DirtyPanel shows an asterisk while edits are
                    ' pending and nothing otherwise; any error while updating it is ignored.
                    If _SSManager.UpperStatusStrip.Items("DirtyPanel") IsNot Nothing Then
                        If _Dirty Then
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

    Private _MyTitle As String
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSocketProxy
    ''' <summary>
    ''' True while code changes the controls itself (navigation, LoadSiblings, Setdata), so
    ''' cboSiblings_SelectedIndexChanged does not fetch a record on top of the one being loaded.
    ''' </summary>
    Private _FormLoading As Boolean = False
    Public Property Title() As String
        Get
            Return _MyTitle
        End Get
        Set(ByVal Value As String)
            _MyTitle = Value
        End Set
    End Property
    ''' <summary>
    ''' When False in ADD_MODE, the current record is fetched as a template and its non-key fields
    ''' are copied in; when True, an add starts from empty fields.
    ''' </summary>
    Private _ModeAddNoPreload As Boolean = False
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

    ''' <summary>
    ''' The record on screen. GetComplicatedMasterFileRecord replaces it, Setdata copies it to the
    ''' controls and Save copies the controls back into it, so record fields the form does not edit
    ''' keep the values of the last loaded record.
    ''' </summary>
    Private _Hospital As M_HOSPITAL = Nothing

    Private msmfMasterFile As SimpleMasterFileData

    Private _LastVerifyError As String = ""
    Private _Siblings As DataTable
    Private _CurrentFormat As String = ""
    Private _boofromDelete As Boolean = False

    ''' <summary>
    ''' Backing tables for cmbType and cmbState, each with a Value and a Description column, built
    ''' once on Load.
    ''' </summary>
    Private _Type As New DataTable("_Type")
    Private _State As New DataTable("_State")

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Prompts only when edits are pending in ADD_MODE or UPDATE_MODE, and answering No cancels the
    ''' close. SaveSettings runs on both paths, including when the close is cancelled.
    ''' </summary>
    Private Sub frmHOMF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Dirty Then
            If Mode = DATA_FORM_MODE.ADD_MODE Or Mode = DATA_FORM_MODE.UPDATE_MODE Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        e.Cancel = True
                    End If
                End If
            End If
        End If
        SaveSettings()
    End Sub

    ''' <summary>
    ''' The order matters: settings size the form, the status strips must exist before anything sets
    ''' Dirty, and BuildDataTables must create the columns that LoadHardCodedDropDowns and
    ''' GetStateLevels fill.
    ''' </summary>
    Private Sub frmHOMF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadSettings()
        SetUpStatusStrips()
        SetupIcons()
        BuildDataTables()
        LoadHardCodedDropDowns()
        Call GetStateLevels()
        ' ADD_MODE with preload fetches the current record as a template, and the label marks the
        ' combo as naming the record copied from.
        If Mode = DATA_FORM_MODE.ADD_MODE And ModeAddNoPreload = False Then
            lblSiblings.Text = "Using Code:"
        End If

        ' True always in UPDATE_MODE and NONE_MODE, and in ADD_MODE only when preload is on; an
        ' add with ModeAddNoPreload set starts blank.
        If Mode <> DATA_FORM_MODE.ADD_MODE Or ModeAddNoPreload = False Then
            Call GetComplicatedMasterFileRecord() 'Get ComplicatedMasterfiledata
        End If
        ' Runs after the fetch because the navigation buttons depend on the main form's current
        ' row.
        EnableDisableFields()

    End Sub

    ''' <summary>
    ''' The wait cursor doubles as a busy flag: while it is shown, repeated clicks and the sibling
    ''' combo's change event return at once. Exceptions are swallowed, and Finally always restores
    ''' the cursor.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSave.Click, mnuSave.Click

        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor

            'There must be some changes on the form.
            If Mode <> DATA_FORM_MODE.NONE_MODE Then
                ' Clears the previous status text before Save posts its own result or error.
                Call DisplayMessage("")
                Save()
            End If

        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Closing goes through FormClosing, which may prompt and cancel the close.
    ''' </summary>
    Private Sub tsbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click _
            , tsbExit.Click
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
    ''' The Clear button is enabled only in ADD_MODE by EnableDisableFields.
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
    ''' Delete shares Save: the flag switches the server option to delete. The form must still pass
    ''' Verify and must not be in NONE_MODE, and NONE_MODE disables this button anyway.
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuDelete.Click

        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor

            _boofromDelete = True
            Save()
            ' Save catches its own exceptions and returns False, so the flag is reset after both
            ' success and failure.
            _boofromDelete = False


        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' All four navigation handlers share one pattern: confirm abandoning edits, ask the main form
    ''' to move its grid, then select the returned key in the combo and refetch. An Exit Sub inside
    ''' the Try still runs Finally, which restores the cursor and clears _FormLoading.
    ''' </summary>
    Private Sub tsbFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbFirst.Click, mnuFirst.Click

        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = DATA_FORM_MODE.ADD_MODE Or Mode = DATA_FORM_MODE.UPDATE_MODE Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            ' Set before changing cboSiblings.SelectedValue so its change handler returns without
            ' fetching, leaving the fetch below as the only one.
            _FormLoading = True

            ' The main form returns the key of the row it moved to, or a blank string when it did
            ' not move, in which case the screen is left as it is.
            Dim strKey As String = EntryPoint._mainForm.GoToFirstRow(1)
            If strKey.Trim <> "" Then
                cboSiblings.SelectedValue = strKey
                ' Reads the key from the grid's new current row, so it must come after the move.
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern as tsbFirst_Click, moving the main form's grid back one row.
    ''' </summary>
    Private Sub tsbPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPrevious.Click, mnuPrevious.Click

        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor

            If Mode = DATA_FORM_MODE.ADD_MODE Or Mode = DATA_FORM_MODE.UPDATE_MODE Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            _FormLoading = True
            Dim strKey As String = EntryPoint._mainForm.GoToPreviousRow(1)
            If strKey.Trim <> "" Then
                cboSiblings.SelectedValue = strKey
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try


    End Sub

    ''' <summary>
    ''' Same pattern as tsbFirst_Click, moving the main form's grid forward one row.
    ''' </summary>
    Private Sub tsbNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbNext.Click, mnuNext.Click


        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor

            If Mode = DATA_FORM_MODE.ADD_MODE Or Mode = DATA_FORM_MODE.UPDATE_MODE Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            _FormLoading = True

            Dim strKey As String = EntryPoint._mainForm.GoToNextRow(1)
            If strKey.Trim <> "" Then
                cboSiblings.SelectedValue = strKey
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern as tsbFirst_Click, moving the main form's grid to its last row.
    ''' </summary>
    Private Sub tsbLast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbLast.Click, mnuLast.Click


        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor

            If Mode = DATA_FORM_MODE.ADD_MODE Or Mode = DATA_FORM_MODE.UPDATE_MODE Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If

            _FormLoading = True
            Dim strKey As String = EntryPoint._mainForm.GoToLastRow(1)
            If strKey.Trim <> "" Then
                cboSiblings.SelectedValue = strKey
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbPrintScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPrintScreen.Click, mnuPrintScreen.Click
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
    ''' Runs when the selection changes. It returns early while another handler holds the wait
    ''' cursor, while _FormLoading is set, and in ADD_MODE, where the combo only names the template
    ''' shown at load.
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSiblings.SelectedIndexChanged
        Dim intDummy As Integer
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            If _FormLoading Then Exit Sub
            Me.Cursor = Cursors.WaitCursor

            If Mode = DATA_FORM_MODE.ADD_MODE Then Exit Sub
            ' Past the ADD_MODE exit above, this prompt can only apply in UPDATE_MODE.
            If Mode = DATA_FORM_MODE.ADD_MODE Or Mode = DATA_FORM_MODE.UPDATE_MODE Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            ' The grid is moved to the chosen code first because GetComplicatedMasterFileRecord
            ' takes its key from the grid's current row, not from the combo; intDummy only
            ' receives the by-reference argument.
            EntryPoint._mainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString, intDummy)
            GetComplicatedMasterFileRecord()
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Stores the form's location and size; errors are ignored so they never stop the form from
    ''' closing.
    ''' </summary>
    Private Sub SaveSettings()
        Try
            'Form location and size settings.
            SaveCustomSettings.SaveFormSettings(Me, "")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Restores the location and size stored by SaveSettings, passing 890 and 700 to the helper; an
    ''' error leaves the designer layout.
    ''' </summary>
    Private Sub LoadSettings()
        Try
            'Form location and size settings.
            SaveCustomSettings.LoadFormSettings(Me, 890, 700, "")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Creates the Value and Description columns for both tables and puts one empty row at the top
    ''' of each. It must run only once per form, because adding a column name that already exists
    ''' throws. It always returns an empty string.
    ''' </summary>
    Private Function BuildDataTables() As String
        Dim _row As DataRow
        With Me._State
            .Clear()
            .Columns.Add("Value", System.Type.GetType("System.String"))
            .Columns.Add("Description", System.Type.GetType("System.String"))
            _row = .NewRow()
            _row("Value") = ""
            _row("Description") = ""
            .Rows.Add(_row)
        End With
        With Me._Type
            .Clear()
            .Columns.Add("Value", Type.GetType("System.String"))
            .Columns.Add("Description", Type.GetType("System.String"))

            _row = .NewRow()
            _row("Value") = ""
            _row("Description") = ""
            .Rows.Add(_row)


        End With
        Return ""
    End Function
    ''' <summary>
    ''' Fills cmbState from _CountryStateDictionary. The test passes for every entry whose trimmed
    ''' Kind is not "CO", "ST" included. Each such entry becomes a row with its Code as value and
    ''' "Code - Name" as text, so Code "AB" with Name "Alpha" shows "AB - Alpha".
    ''' </summary>
    Private Function GetStateLevels() As String
        Dim _StateRecord As M_COUNTRY_STATE = Nothing

        For Each _Entry As KeyValuePair(Of String, IMasterfileRetriever) In _CountryStateDictionary
            _StateRecord = CType(_Entry.Value, M_COUNTRY_STATE)
            If Trim(_StateRecord.Kind) = "ST" Or Trim(_StateRecord.Kind) <> "CO" Then
                With Me._State
                    Dim stateRow As DataRow = .NewRow()
                    stateRow("Value") = _StateRecord.Code
                    stateRow("Description") = _StateRecord.Code & " - " & _StateRecord.Name
                    .Rows.Add(stateRow)
                End With
            End If
        Next
        With cmbState
            .DataSource = Me._State
            .DisplayMember = "Description"
            .ValueMember = "Value"
            ' Selecting the empty value leaves the blank row from BuildDataTables chosen, so no
            ' state is preset.
            .SelectedValue = ""
        End With
        Return ""
    End Function

    ''' <summary>
    ''' Adds the fixed list of kinds. Each Value is the two-letter code that Save stores in Kind,
    ''' and Setdata maps a record's Kind back to its text through cmbType. This blank row follows
    ''' the one BuildDataTables already added.
    ''' </summary>
    Private Function LoadHardCodedDropDowns() As String
        Dim _row As DataRow
        _row = Me._Type.NewRow()
        _row("Value") = ""
        _row("Description") = "       "
        Me._Type.Rows.Add(_row)

        _row = Me._Type.NewRow()
        _row("Value") = "CI"
        _row("Description") = "City"
        Me._Type.Rows.Add(_row)

        _row = Me._Type.NewRow()
        _row("Value") = "CO"
        _row("Description") = "County"
        Me._Type.Rows.Add(_row)

        _row = Me._Type.NewRow()
        _row("Value") = "FE"
        _row("Description") = "Federal"
        Me._Type.Rows.Add(_row)
        _row = Me._Type.NewRow()
        _row("Value") = "GV"
        _row("Description") = "Government Run"
        Me._Type.Rows.Add(_row)
        _row = Me._Type.NewRow()
        _row("Value") = "HM"
        _row("Description") = "HMO"
        Me._Type.Rows.Add(_row)
        _row = Me._Type.NewRow()
        _row("Value") = "PR"
        _row("Description") = "Private"
        Me._Type.Rows.Add(_row)
        _row = Me._Type.NewRow()
        _row("Value") = "PU"
        _row("Description") = "Public"
        Me._Type.Rows.Add(_row)
        _row = Me._Type.NewRow()
        _row("Value") = "ST"
        _row("Description") = "State"
        Me._Type.Rows.Add(_row)
        _row = Me._Type.NewRow()
        _row("Value") = "VE"
        _row("Description") = "Veterans"
        Me._Type.Rows.Add(_row)

        With cmbType
            .DataSource = Me._Type
            .ValueMember = "Value"
            .DisplayMember = "Description"
            .SelectedValue = ""
        End With

        Return ""
    End Function

    ''' <summary>
    ''' Returns True only after the server accepts the record. A failed check, a failed save or an
    ''' exception returns False and leaves Dirty as it was; for a failed check the status line shows
    ''' the reason.
    ''' </summary>
    Private Function Save() As Object Implements _IComplicatedMasterFile.Save
        'Add, update or delete HOMF data
        Dim pstrMFKey As String
        Dim pintOption As GlobalServerCalls.MFOption
        Dim rowSibling() As DataRow

        Try

            If Mode = DATA_FORM_MODE.NONE_MODE Then Return False 'There must be some changes on the form.
            If Not Verify("") Then Return False
            ' In ADD_MODE the trimmed code is looked up in the sibling list, with single quotes
            ' doubled for the filter expression, so code O'K gives the filter Key = 'O''K'.
            ' LoadSiblings must have run first, or the Select throws and the outer Catch returns
            ' False.
            If Mode = DATA_FORM_MODE.ADD_MODE Then
                '  Critical edit-test the new entry version:

                rowSibling = _Siblings.Select("Key = '" & Trim(txtCode.Text).Replace("'", "''") & "'")
                If rowSibling IsNot Nothing Then
                    If rowSibling.Length > 0 Then
                        ' Cannot add a record already on file:
                        Call DisplayMessage(txtCode.Text & " already exists")
                        txtCode.Focus()
                        Return False
                    End If
                End If
            End If
            '  Do the update:
            If IsNothing(Me._Hospital) Then Me._Hospital = New M_HOSPITAL
            With Me._Hospital
                .Code = txtCode.Text
                .NameAbbr = qtxtAbbr.Text
                .Name = txtName.Text
                .Street = txtAddress.Text
                .City = txtCity.Text
                ' A Nothing SelectedValue throws here, which ends the save through the outer
                ' Catch.
                .State = cmbState.SelectedValue.ToString
                .ZipCode = txtZIP.Text
                ' ParseMaskedPhoneValue's result is split on "#" into area code and number. The
                ' mask's empty text means no phone, and both parts are stored as zero. A part that
                ' does not parse becomes zero through TryParse, and a result without a second part
                ' throws inside the inner Try, whose Catch zeroes both.
                pstrMFKey = ParseMaskedPhoneValue(mskPhoneAdm.Text)
                Try
                    If mskPhoneAdm.Text = "(   )    -" Then
                        .AdAreaCode = 0
                        .AdPhoneNo = 0

                    Else
                        Integer.TryParse(Split(pstrMFKey, "#")(0), .AdAreaCode)

                        Integer.TryParse(Split(pstrMFKey, "#")(1), .AdPhoneNo)


                    End If
                Catch ex As Exception
                    .AdAreaCode = 0
                    .AdPhoneNo = 0

                End Try


                ' Same handling for mskPhoneEm.
                pstrMFKey = ParseMaskedPhoneValue(mskPhoneEm.Text)
                Try
                    If mskPhoneEm.Text = "(   )    -" Then
                        .EmAreaCode = 0
                        .EmPhoneNo = 0

                    Else
                        Integer.TryParse(Split(pstrMFKey, "#")(0), .EmAreaCode)
                        Integer.TryParse(Split(pstrMFKey, "#")(1), .EmPhoneNo)

                    End If
                Catch ex As Exception
                    .EmAreaCode = 0
                    .EmPhoneNo = 0

                End Try

                ' Same handling for mskPhoneContact.
                pstrMFKey = ParseMaskedPhoneValue(mskPhoneContact.Text)
                Try
                    If mskPhoneContact.Text = "(   )    -" Then
                        .CtAreaCode = 0
                        .CtPhoneNo = 0
                    Else
                        Integer.TryParse(Split(pstrMFKey, "#")(0), .CtAreaCode)
                        Integer.TryParse(Split(pstrMFKey, "#")(1), .CtPhoneNo)
                    End If

                Catch ex As Exception
                    .CtAreaCode = 0
                    .CtPhoneNo = 0
                End Try

                .Comment = txtComments.Text
                .ContactPerson = txtContactPerson.Text
                .Kind = cmbType.SelectedValue.ToString
            End With
            ' Add or update follows the mode, and the delete flag set by tsbDelete_Click overrides
            ' both.
            If Mode = DATA_FORM_MODE.ADD_MODE Then
                pintOption = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                pintOption = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If
            If _boofromDelete = True Then
                pintOption = GlobalServerCalls.MFOption.MF_OPTION_DELETE
            End If

            Dim cmfMasterFile As New ComplexMasterFileData
            ' The identifiers are fixed-width: the master-file ID is padded on the right with
            ' spaces to 4 characters, and district and year on the left with zeros to 2. For
            ' district 7 and code ABC the key is "07ABC".
            cmfMasterFile.mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " "c)
            cmfMasterFile.mstrDistrict = TELTANORClass.UserDiNo.PadLeft(2, "0"c)
            cmfMasterFile.mstrFY = TELTANORClass.UserYear.PadLeft(2, "0"c)

            cmfMasterFile.code = txtCode.Text

            cmfMasterFile.MFKey = TELTANORClass.UserDiNo.PadLeft(2, "0"c) & txtCode.Text
            ' The record is serialised in the server's data format, the same format
            ' GetComplicatedMasterFileRecord reads back with FromString.
            cmfMasterFile.mstrRecordToSave = _Hospital.AsString(EntryPoint._MySocketProxy.ServerDataType)

            ' When SaveRecord fails, Save returns False with no message here and leaves Dirty
            ' untouched.
            If Not cmfMasterFile.SaveRecord(pintOption, MasterFile, Me) Then
                Return False
            End If

            ' Delete is disabled in ADD_MODE, so the add message and the delete message never
            ' compete.
            If Mode = DATA_FORM_MODE.ADD_MODE Then
                DisplayMessage("Add complete.")
            Else
                If _boofromDelete = True Then
                    DisplayMessage("Delete complete.")
                Else
                    DisplayMessage("Update complete.")
                End If
            End If
            Dirty = False

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Only Code and Name are required, and only their Length is checked, so a value of spaces
    ''' passes. The first empty field is reported in the status line and focused, and msg is never
    ''' filled in.
    ''' </summary>
    Private Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        'Verify data field by field.
        Try
            If Me.txtCode.Text.Length = 0 Then
                DisplayMessage("Code is required")
                Call txtCode.Focus()
                Return False
            End If
            If Me.txtName.Text.Length = 0 Then
                DisplayMessage("Name is required")
                Call txtName.Focus()
                Return False
            End If

        Catch ex As Exception
            Return False
        End Try

        'Must return True for successfully verified.
        Return True
    End Function

    ''' <summary>
    ''' Walks only the form's direct child controls and matches them by type name, so controls
    ''' inside containers, or of other types, keep their values.
    ''' </summary>
    Private Sub ClearScreen()
        Dim objTemp As Control
        Dim strType As String
        Dim qcmbTemp As TELTANORComboBox

        Try
            'Loop through all the controls and clear them.
            For Each objTemp In Me.Controls
                strType = TypeName(objTemp)
                Select Case strType

                    Case "TELTANORTextBox"
                        objTemp.Text = ""

                    Case "TELTANORComboBox"
                        qcmbTemp = CType(objTemp, TELTANORComboBox)
                        Try
                            ' A value missing from the bound list can throw, and that combo is
                            ' then skipped.
                            qcmbTemp.SelectedValue = ""
                        Catch ex As Exception
                            'Do nothing
                        End Try

                End Select
            Next

            objTemp = Nothing

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sets what the toolbar and menu offer for the current mode. In UPDATE_MODE and NONE_MODE the
    ''' navigation buttons follow the main form's grid position: First and Previous are off on the
    ''' first row, and Next and Last on the last.
    ''' </summary>
    Private Sub EnableDisableFields()
        '  Enable or Disable text boxes or combos depending on the mode:
        Dim objTemp As Control
        Try
            Select Case Mode
                Case DATA_FORM_MODE.ADD_MODE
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
                    ' The code can be typed only when adding; UPDATE_MODE locks it because Save
                    ' sends it as the record key.
                    txtCode.Enabled = True

                Case DATA_FORM_MODE.UPDATE_MODE
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    txtCode.Enabled = False

                Case DATA_FORM_MODE.NONE_MODE
                    'Enable/Disable the menu items and the toolstrip buttons.
                    mnuSave.Enabled = False
                    tsbSave.Enabled = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow()


                    ' Top-level controls other than the menu and tool strips are disabled, which
                    ' leaves navigation usable in a read-only form.
                    For Each objTemp In Me.Controls
                        'Disable all the controls other than toolstrip and menustrip.
                        If TypeOf objTemp Is ToolStrip Then Continue For
                        If TypeOf objTemp Is MenuStrip Then Continue For
                        objTemp.Enabled = False
                    Next
            End Select

            objTemp = Nothing
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Shows the mode's text in the status strip and clears Dirty for NONE_MODE; it does not assign
    ''' Mode itself.
    ''' </summary>
    Private Sub SetFormMode( _
         ByVal datamode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)


        Try

            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception

        End Try
        If datamode = DATA_FORM_MODE.NONE_MODE Then Dirty = False
    End Sub
    Private Sub SetUpStatusStrips()
        'Instantiate the TELTANORStatusStripManager for this form.
        _SSManager = New TELTANORStatusStripManager(Me)

        'Set up the status strips.
        'Information about who logged on and on what server and what database.
        '1st Status strip.
        With _SSManager
            ' Passes the current Mode, which is why Mode must be set before Load.
            .SetUpStatusStrips(True, True, True, False, True, True, True, True, True, TELTANORStatusStripMode.CLOSED_DEPENDENT, _
               Mode)
        End With
        ssStatus.BringToFront()
        ' Uses _MyTitle, set through the MasterFile property, together with the user's district
        ' number and district name.
        Call CoreRoutines.SetupFormCaption(Me, _MyTitle, TELTANORClass.UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")
    End Sub
    ''' <summary>
    ''' Looks up each icon by name. The menu item and toolbar button for the same action share an
    ''' icon, and only the toolbar buttons get tooltips.
    ''' </summary>
    Private Sub SetupIcons()
        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")

        'Add Icon
        Me.mnuSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        Me.tsbSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        Me.tsbSave.ToolTipText = "Save - [F9]"

        'Close Icon
        Me.mnuExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        Me.tsbExit.ToolTipText = "Close/Cancel - [F12]"
        Me.tsbExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap

        'Clear Icon
        Me.mnuClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        Me.tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        Me.tsbClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap

        'Delete icon
        Me.mnuDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        Me.tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        Me.tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap

        'First icon
        Me.mnuFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap
        Me.tsbFirst.ToolTipText = "First - [Shift + F5]"
        Me.tsbFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap

        'Next record icon
        Me.mnuNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap
        Me.tsbNext.ToolTipText = "Next - [F5]"
        Me.tsbNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap

        'Previous record icon
        Me.mnuPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        Me.tsbPrevious.ToolTipText = "Previous - [F6]"
        Me.tsbPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap

        'Last record icon
        Me.mnuLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap
        Me.tsbLast.ToolTipText = "Last - [Shift + F6]"
        Me.tsbLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap

        'PrintScreen icon
        Me.mnuPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        Me.tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        Me.tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap


    End Sub
    ''' <summary>
    ''' Joins the trimmed ID, the date and the time with hyphens. The time is padded with zeros to 8
    ''' digits before formatting, so 93015 becomes "00093015". Any error returns an empty string.
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Integer) As String
        Dim strResult As String = ""
        Try
            'Build audit info based on the individual parameters.
            strResult = strID.Trim & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))
        Catch ex As Exception
        End Try

        Return strResult
    End Function

    ''' <summary>
    ''' Returns quietly when the status label does not exist, so early calls during setup do
    ''' nothing.
    ''' </summary>
    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            If tslStatus Is Nothing Then Return
            tslStatus.Text = pstrMessage
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the record whose key is in the last column of the main form's current grid row,
    ''' asking the server for the user's district and year. EnableDisableFields sits outside the
    ''' Try, so the buttons are refreshed whatever the reply.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Try
            Dim RC As New GlobalServerCalls.RecordCall

            'the data contract class
            _Hospital = Nothing

            'set the base record class(data contract class) from socket getRecord.
            With RC
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                ' An empty cell gives an empty key rather than an exception.
                If Not IsNothing(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(EntryPoint._mainForm.qgrdMasterFileData.GetTotalColumns - 1, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow)) Then
                    .MFKey = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(EntryPoint._mainForm.qgrdMasterFileData.GetTotalColumns - 1, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString
                Else
                    .MFKey = ""
                End If

                .MFID = _MasterFile.SecurityID

                .RC_AdditionalData = ""
            End With

            Select Case GlobalServerCalls.CallForMasterfileRecord(RC, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)
                ' "03" is the only reply that loads a record. The record is cut from the leading
                ' GetSize characters of the last reply. If parsing fails, _Hospital.Code stays
                ' Nothing and the screen keeps its old values.
                Case "03"
                    Try
                        _Hospital = Nothing

                        _Hospital = _Hospital.FromString(GlobalServerCalls._LastMFRecord.Substring(0, M_HOSPITAL.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                    Catch ex As Exception
                        DisplayMessage("Unable to read the hospital: " & ex.Message)
                    End Try

                ' Any reply other than "03" reports that the server did not respond and loads no
                ' record, so the fields keep their previous values.
                Case "04"
                    DisplayMessage("Server did not respond")
                Case Else
                    DisplayMessage("Server did not respond")
            End Select


            'Move the record to the screen.
            If Not IsNothing(_Hospital.Code) Then
                ' Setdata does not read its argument; it works from _Hospital.
                Call Me.Setdata(Nothing)
            End If

        Catch ex As Exception

        End Try
        Call EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Rebuilds the sibling list from fixed-width entries: characters 1 to 30 are the key and 31 to
    ''' 60 the description, each right-trimmed. "ABC" padded to 30 followed by "Main" gives Key
    ''' "ABC" and text "ABC - Main". An empty array adds no rows, since UBound is -1.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings

        Dim pintIndex As Integer
        Dim pstrCode As String
        Dim prowNew As DataRow
        Try
            ' Stops the combo's change handler from fetching while the combo is rebound; Finally
            ' clears the flag even on error.
            _FormLoading = True
            _Siblings = New DataTable
            With _Siblings
                .Clear()
                .Columns.Add("Key", System.Type.GetType("System.String"))
                .Columns.Add("Description", System.Type.GetType("System.String"))

                For pintIndex = 0 To UBound(pstrSibs)
                    pstrCode = pstrSibs(pintIndex)
                    'Need to add new row to datatable
                    prowNew = .NewRow
                    prowNew("Key") = RTrim(Mid(pstrCode, 1, 30))
                    prowNew("Description") = RTrim(Mid(pstrCode, 1, 30)) & " - " & RTrim(Mid(pstrCode, 31, 30))
                    .Rows.Add(prowNew)
                Next pintIndex
            End With

            With Me.cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    ' Selects the code found in the first column of the main form's current row;
                    ' if that fails, the combo keeps whatever the binding chose.
                    .SelectedValue = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim
                Catch ex As Exception
                    'Do nothing in case of an error.
                End Try

            End With

        Catch ex As Exception
        Finally
            _FormLoading = False
        End Try
    End Sub

    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord


    End Sub

    ''' <summary>
    ''' Copies _Hospital to the controls. In ADD_MODE the name, code and abbreviation are left for
    ''' the user, so a preloaded record acts as a template. Finally clears Dirty, undoing the
    ''' TextChanged handler, which does not check _FormLoading.
    ''' </summary>
    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Dim pstrPhone As String

        'Movedata of Masterfilekey object to the form.
        Try
            'Suppress the Changed events on the form for this data move.
            _FormLoading = True
            With Me._Hospital

                If Mode <> DATA_FORM_MODE.ADD_MODE Then
                    txtName.Text = .Name
                    txtCode.Text = .Code

                    qtxtAbbr.Text = .NameAbbr
                End If
                txtAddress.Text = .Street
                txtCity.Text = .City
                cmbState.SelectedValue = .State
                txtZIP.Text = .ZipCode
                pstrPhone = ""

                ' Each phone is shown only when its number is non-zero: the area code is padded to
                ' 3 digits and the number to 7, giving 10 characters, so area 12 with number 34567
                ' gives "0120034567". A zero number gives "", which clears the mask. Any other
                ' length, such as from a four-digit area code, leaves the mask unchanged.
                pstrPhone = .AdAreaCode.ToString.PadLeft(3, "0"c)
                If IsNumeric(.AdPhoneNo) And .AdPhoneNo <> 0 Then
                    pstrPhone = pstrPhone & .AdPhoneNo.ToString.PadLeft(7, "0"c)
                Else
                    pstrPhone = ""
                End If

                If pstrPhone.Length = 0 Or pstrPhone.Length = 10 Then
                    'Valid length
                    mskPhoneAdm.Text = pstrPhone
                End If

                pstrPhone = ""

                ' Same rule for mskPhoneEm.
                pstrPhone = .EmAreaCode.ToString.PadLeft(3, "0"c)
                If IsNumeric(.EmPhoneNo) And .EmPhoneNo <> 0 Then
                    pstrPhone = pstrPhone & .EmPhoneNo.ToString.PadLeft(7, "0"c)
                Else
                    pstrPhone = ""
                End If

                If pstrPhone.Length = 0 Or pstrPhone.Length = 10 Then
                    'Valid length
                    mskPhoneEm.Text = pstrPhone
                End If

                pstrPhone = ""


                ' Same rule for mskPhoneContact.
                pstrPhone = .CtAreaCode.ToString.PadLeft(3, "0"c)
                If IsNumeric(.CtPhoneNo) And .CtPhoneNo <> 0 Then
                    pstrPhone = pstrPhone & .CtPhoneNo.ToString.PadLeft(7, "0"c)
                Else
                    pstrPhone = ""
                End If

                If pstrPhone.Length = 0 Or pstrPhone.Length = 10 Then
                    'Valid length
                    mskPhoneContact.Text = pstrPhone
                End If



                txtComments.Text = .Comment
                txtContactPerson.Text = .ContactPerson
                cmbType.SelectedValue = .Kind


                ' The audit line is built from the record's audit ID, date and time by
                ' CreateAuditInfo.
                tslAudit.Text = CreateAuditInfo(.AuditId, .AuditDate, .AuditTime)

            End With

        Catch ex As Exception


        Finally
            'Set the dirty flag to false for the data form.
            Dirty = False
            'Reenable the ChanedEvents.
            _FormLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' Turns a cleared selection into the empty value, then marks the form dirty.
    ''' </summary>
    Private Sub qcmbBSubject_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        With CType(sender, TELTANORComboBox)
            If .SelectedValue Is Nothing Then
                .SelectedValue = ""
            End If
        End With

        Dirty = True
    End Sub
    ''' <summary>
    ''' Handles only code, name and abbreviation, so changes to other fields do not set Dirty
    ''' through this handler.
    ''' </summary>
    Private Sub txtCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.TextChanged, txtName.TextChanged, qtxtAbbr.TextChanged
        Dirty = True
    End Sub
    ''' <summary>
    ''' Codes are stored in upper case once the field is left, before Save reads txtCode.
    ''' </summary>
    Private Sub txtCode_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.Validated

        txtCode.Text = txtCode.Text.ToUpper
    End Sub
End Class
