' Edits one record of a vendor-relationship master file as a child form of the main master-file
' window. The main window's grid, EntryPoint._mainForm.qgrdMasterFileData, supplies the current
' key and handles first, previous, next and last movement. Each way of showing a record (load, the
' navigation buttons, or a pick from cboSiblings) ends in SetDropDowns, which fetches the record
' into _Relationship and copies it to the text boxes through Setdata. Saving copies the text boxes
' back over _Relationship, serialises it and sends an add, update or delete, chosen from Mode and
' the _boofromDelete flag. _FormLoading mutes the sibling combo's handler while code changes its
' selection, the wait cursor serves as a re-entry guard for the click handlers, and Dirty drives
' the abandon-changes prompt.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Databases
Imports TELTANORSystem.GUI.Controls
Partial Public Class frmVRCMF
    Implements _IComplicatedMasterFile
    Dim removelater As String
    ''' <summary>
    ''' Identifies the master file this form edits; its SecurityID is sent as the file identifier on
    ''' every fetch, existence check and save, so it must be set before a record is loaded.
    ''' </summary>
    Private _MasterFile As CMasterfile
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal value As CMasterfile)
            _MasterFile = value
            ' The title is rebuilt only when SecurityID is present. For example, Description
            ' "Vendors  " and SecurityID "VR " give "Vendors (VR)". The result becomes the caption
            ' of the prompts and is passed to SetupFormCaption.
            If value.SecurityID IsNot Nothing Then
                Title = Trim(value.Description) & " (" & Trim(value.SecurityID) & ")"
            End If
        End Set
    End Property
    ''' <summary>
    ''' Created by SetUpStatusStrips during Load; the Dirty setter and SetFormMode tolerate it being
    ''' Nothing, or an exception, before then.
    ''' </summary>
    Private _SSManager As TELTANORStatusStripManager
    Private _Mode As TELTANOREnumerations.DATA_FORM_MODE
    Private _Dirty As Boolean
    Private _MyTitle As String
    ''' <summary>
    ''' Shared by every instance of this form; HandleTimeout resets it to False.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSocketProxy
    ''' <summary>
    ''' True while code, not the user, changes the sibling combo or the text boxes;
    ''' cboSiblings_SelectedIndexChanged exits early while it is set, so a programmatic selection
    ''' does not load the record a second time.
    ''' </summary>
    Private _FormLoading As Boolean = False
    Private _DDLoading As Boolean = False
    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal value As Boolean)
            Try
                ' In NONE mode no record is being edited, so any request to mark the form dirty is
                ' turned into False.
                If (Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_NONE) Then
                    value = False
                End If
                _Dirty = value
                ' The "*" text of the DirtyPanel status item mirrors the flag. The TextChanged
                ' handlers write _Dirty directly and so do not refresh this marker.
                If _SSManager IsNot Nothing AndAlso _SSManager.UpperStatusStrip.Items("DirtyPanel") IsNot Nothing Then
                    If _Dirty Then
                        _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                    Else
                        _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                    End If
                End If
            Catch ex As Exception

            End Try
        End Set
    End Property
    Public Property Title() As String
        Get
            Return _MyTitle
        End Get
        Set(value As String)
            _MyTitle = value
        End Set
    End Property

    Friend Property Mode() As TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal value As TELTANOREnumerations.DATA_FORM_MODE)
            _Mode = value
        End Set
    End Property
    ''' <summary>
    ''' When True together with ADD mode, Load skips reading the main grid's current row and loads
    ''' nothing, so the form opens empty for a new record.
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
    ''' Holds the record last fetched from the server. SaveData overwrites only Dist, Name, NameAbbr
    ''' and Code, so every other field is saved back as it was read.
    ''' </summary>
    Private _Relationship As TELTANORSystem.Databases.GLDSYS.VENDOR_RELATIONSHIP
    ''' <summary>
    ''' Backs cboSiblings: the Key column is the value member and the Description column is the text
    ''' shown.
    ''' </summary>
    Private _Siblings As DataTable
    ''' <summary>
    ''' Only a dirty form in EDIT or ADD mode prompts, and answering No cancels the close.
    ''' SaveSettings runs afterwards whether or not the close was cancelled.
    ''' </summary>
    Private Sub frmVRCMF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Check to see if any changes have been made to data that should be saved first
        If Me.Dirty Then
            'System is in edit mode and need to confirm any unsaved changes
            'before closing the form.
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_EDIT OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD Then

                If Me.Dirty Then
                    'Ask if they want to abandon their changes
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        e.Cancel = True
                    End If

                End If
            End If

        End If
        SaveSettings()
    End Sub
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' True only for the duration of the SaveData call made by tsbDelete_Click; it makes SaveData
    ''' skip validation and send a delete instead of an add or update.
    ''' </summary>
    Private _boofromDelete As Boolean = False
    ''' <summary>
    ''' Settings and status strips are set up before any record is shown, because Setdata and the
    ''' Dirty setter write to the status strip. Unless the form opens to add without preload, the
    ''' key in column 0 of the main grid's current row selects and loads the record.
    ''' EnableDisableFields then applies Mode to the controls.
    ''' </summary>
    Private Sub frmVRCMF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim lstrTxt As String
        'load settings.
        LoadSettings()

        'Call routine to setup the status strips
        SetUpStatusStrips()
        SetupIcons()
        If Not (Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD AndAlso ModeAddNoPreload = True) Then
            lstrTxt = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString
            SetDropDowns(lstrTxt)
        End If

        Me.EnableDisableFields()

    End Sub

    ''' <summary>
    ''' The wait cursor acts as a busy flag: each click handler returns at once while it is showing,
    ''' so a second click during a save is dropped. The Finally restores the default cursor even if
    ''' something throws.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click, mnuSave.Click
        'Ignore repeating clicks while currently processing event
        If Me.Cursor = Cursors.WaitCursor Then
            Return
        End If
        Try
            'At this point, we are only going to save the active form
            'Tell the world to wait.
            Me.Cursor = Cursors.WaitCursor
            If Not Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_NONE Then
                ' Clears the previous status message so that the only message left afterwards
                ' comes from this save.
                Me.DisplayMessage("")

                ' The result is not inspected here; SaveData reports success or failure through
                ' the status label itself.
                Call Me.SaveData()
            End If

        Catch ex As Exception

        Finally
            'Set the cursor back to its default state.
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    Private Sub tsbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExit.Click, mnuExit.Click
        'Ignore repeating clicks while currently processing event
        If Me.Cursor = Cursors.WaitCursor Then
            Return
        End If
        Try

            'Tell the world to wait.
            Me.Cursor = Cursors.WaitCursor

            ' Closing raises FormClosing, which may prompt and cancel; the cursor is reset in
            ' Finally in either case.
            Me.Close()

        Catch ex As Exception

        Finally
            'Set the cursor back to its default state.
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    Private Sub tsbClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClear.Click, mnuClear.Click
        'Ignore repeating clicks while currently processing event
        If Me.Cursor = Cursors.WaitCursor Then
            Return
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Blanking the code, name and abbreviation boxes fires their TextChanged handlers, so
            ' a cleared form is marked dirty.
            Me.ClearScreen()

        Catch ex As Exception

        Finally
            'Set the cursor back to its default state.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuDelete.Click
        'Ignore repeating clicks while currently processing event
        If Me.Cursor = Cursors.WaitCursor Then
            Return
        End If
        Try
            ' Cancel leaves the record untouched; only OK goes on to the delete.
            If MessageBox.Show("Are you sure you want to delete this record?", TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then
                Return
            End If
            Me.Cursor = Cursors.WaitCursor
            ' The flag must be set before SaveData and reset after it. SaveData catches its own
            ' exceptions, so the reset that follows is reached even when the delete fails.
            Me._boofromDelete = True
            Me.SaveData()
            Me._boofromDelete = False
        Catch ex As Exception

        Finally
            'Set the cursor back to its default state.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Asks before discarding unsaved edits, then moves the main grid to its first row and loads
    ''' the record whose key comes back. _FormLoading stays True while SetDropDowns changes the
    ''' combo, so the combo's handler does not load the record again. An empty or blank key loads
    ''' nothing and leaves the screen as it was.
    ''' </summary>
    Private Sub tsbFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFirst.Click, mnuFirst.Click
        'Ignore repeating clicks while currently processing event
        If Me.Cursor = Cursors.WaitCursor Then
            Return
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_EDIT OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD Then

                If Me.Dirty Then
                    'Ask if they want to abandon their changes
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Return
                    End If

                End If
            End If
            Me._FormLoading = True
            Dim strCode As String
            ' The returned string is used as the key of the new current row; a blank result means
            ' no record is loaded.
            strCode = EntryPoint._mainForm.GoToFirstRow(1)
            If Not strCode.Trim = "" Then
                SetDropDowns(strCode)

            End If

        Catch ex As Exception

        Finally
            'Set the cursor back to its default state.
            Me.Cursor = Cursors.Default
            Me._FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as tsbFirst_Click, moving the main grid back one row.
    ''' </summary>
    Private Sub tsbPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrevious.Click, mnuPrevious.Click
        'Ignore repeating clicks while currently processing event
        If Me.Cursor = Cursors.WaitCursor Then
            Return
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_EDIT OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD Then

                If Me.Dirty Then
                    'Ask if they want to abandon their changes
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Return
                    End If

                End If
            End If
            Me._FormLoading = True
            Dim strCode As String
            strCode = EntryPoint._mainForm.GoToPreviousRow(1)
            If Not strCode.Trim = "" Then
                SetDropDowns(strCode)

            End If

        Catch ex As Exception

        Finally
            'Set the cursor back to its default state.
            Me.Cursor = Cursors.Default
            Me._FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as tsbFirst_Click, moving the main grid forward one row.
    ''' </summary>
    Private Sub tsbNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNext.Click, mnuNext.Click
        'Ignore repeating clicks while currently processing event
        If Me.Cursor = Cursors.WaitCursor Then
            Return
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_EDIT OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD Then

                If Me.Dirty Then
                    'Ask if they want to abandon their changes
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Return
                    End If

                End If
            End If
            Me._FormLoading = True
            Dim strCode As String
            strCode = EntryPoint._mainForm.GoToNextRow(1)
            If Not strCode.Trim = "" Then
                SetDropDowns(strCode)

            End If

        Catch ex As Exception

        Finally
            'Set the cursor back to its default state.
            Me.Cursor = Cursors.Default
            Me._FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as tsbFirst_Click, moving the main grid to its last row.
    ''' </summary>
    Private Sub tsbLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLast.Click, mnuLast.Click
        'Ignore repeating clicks while currently processing event
        If Me.Cursor = Cursors.WaitCursor Then
            Return
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_EDIT OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD Then

                If Me.Dirty Then
                    'Ask if they want to abandon their changes
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Return
                    End If

                End If
            End If
            Me._FormLoading = True
            Dim strCode As String
            strCode = EntryPoint._mainForm.GoToLastRow(1)
            If Not strCode.Trim = "" Then
                SetDropDowns(strCode)

            End If

        Catch ex As Exception

        Finally
            'Set the cursor back to its default state.
            Me.Cursor = Cursors.Default
            Me._FormLoading = False
        End Try
    End Sub

    Private Sub tsbPrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrintScreen.Click, mnuPrintScreen.Click
        'Ignore repeating clicks while currently processing event
        If Me.Cursor = Cursors.WaitCursor Then
            Return
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Prints an image of this form through the shared printer helper; the two flags are
            ' passed through unchanged.
            TELTANORFormPrinter.PrintForm(Me, True, True)


        Catch ex As Exception

        Finally
            'Set the cursor back to its default state.
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#Region "DropDown Combo selection Handlers"
    ''' <summary>
    ''' Acts only on user selections. The wait-cursor check and _FormLoading both stop it when code
    ''' changes the selection, and in ADD mode picking a sibling does nothing. Otherwise it moves
    ''' the main grid to the chosen key first, because GetComplicatedMasterFileRecord reads the key
    ''' from the grid's current row and not from the combo.
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSiblings.SelectedIndexChanged
        If Me.Cursor = Cursors.WaitCursor Then
            Return
        End If
        Try
            If _FormLoading = True Then
                Exit Sub
            End If
            'Tell the world to wait.
            Me.Cursor = Cursors.WaitCursor
            ' Exiting here still runs the Finally, so the cursor is restored.
            If (Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD) Then
                Exit Sub
            End If

            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_EDIT OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD Then

                If Me.Dirty Then
                    'Ask if they want to abandon their changes
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If

                End If
            End If
            ' Passed as 1; its value after the call is not read here.
            Dim intHold As Integer = 1
            EntryPoint._mainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString, intHold)

            SetDropDowns(cboSiblings.SelectedValue.ToString)

        Catch ex As Exception

        Finally
            'Set the cursor back to its default state.
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Selects holdValue in the sibling combo and then reloads the record. The record fetched is
    ''' the one at the main grid's current row, so callers move the grid before calling. The return
    ''' value is always an empty string.
    ''' </summary>
    Private Function SetDropDowns(ByVal holdValue As String) As String

        Me.cboSiblings.SelectedValue = holdValue

        GetComplicatedMasterFileRecord()
        Return ""
    End Function
#End Region
#Region "Local Procedures and Functions"
    Private Sub SaveSettings()
        Try
            ' Failures to read or write form settings are swallowed, so neither closing nor
            ' loading the form fails because of them.
            SaveCustomSettings.SaveFormSettings(Me, "")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub LoadSettings()
        Try
            SaveCustomSettings.LoadFormSettings(Me, 570, 334, "")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns True, boxed as Object, only after the server accepts the record. The steps run in
    ''' this order: reject NONE mode, validate unless deleting, refuse an existing code in ADD mode,
    ''' copy the screen into _Relationship, serialise it, choose the option and send. Each failure
    ''' leaves Dirty unchanged and returns False.
    ''' </summary>
    Private Function SaveData() As Object Implements _IComplicatedMasterFile.Save
        Try
            'At this point, we are only going to save the active form
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_NONE Then
                Return False
            End If
            Dim msg As String
            If _boofromDelete = False Then
                msg = ""
                If VerifyData(msg) = False Then
                    Return False
                End If
            End If

            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD Then
                ' The code is zero-padded to four characters before the lookup, the same form the
                ' save uses as its key. For example, "7" becomes "0007", while "12345" stays at
                ' five characters because PadLeft never truncates.
                Dim lngCode As String = txtCode.Text.PadLeft(4, "0"c)

                If DoesRecordExist(lngCode) Then
                    DisplayMessage("This record already exists")
                    Me.Cursor = Cursors.Default
                    Return False
                End If
            End If
            ' Fields not set here keep the values of the last record fetched into _Relationship,
            ' and AsString serialises them all (a new record when none was read: an add on an empty form).
            If _Relationship Is Nothing Then _Relationship = New TELTANORSystem.Databases.GLDSYS.VENDOR_RELATIONSHIP
            With _Relationship
                ' Dist always comes from the logged-in user's district, not from the fetched
                ' record.
                .Dist = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo
                .Name = txtName.Text
                .NameAbbr = txtAbbrev.Text

                .Code = txtCode.Text.PadLeft(4, "0"c)

            End With

            '' Get the string
            Dim mstrRecordToSave As String
            Dim intMFOption As GlobalServerCalls.MFOption

            mstrRecordToSave = ""
            ' The wire format follows the main socket's server data type, the same value used to
            ' size and parse the record when it was fetched.
            mstrRecordToSave &= _Relationship.AsString(EntryPoint._MySocketProxy.ServerDataType)

            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD Then
                intMFOption = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                intMFOption = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If
            ' A delete overrides the mode-based choice, so a delete from EDIT mode sends
            ' MF_OPTION_DELETE instead of MF_OPTION_UPDATE.
            If _boofromDelete = True Then
                intMFOption = GlobalServerCalls.MFOption.MF_OPTION_DELETE
            End If
            Dim lobjCMFData As New ComplexMasterFileData
            ' The key fields have fixed widths. SecurityID "VR" becomes "VR  " (padded with spaces
            ' on the right), district "5" becomes "05" and year "9" becomes "09". Both code and
            ' MFKey get the same zero-padded code.
            lobjCMFData.mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " "c)
            lobjCMFData.mstrDistrict = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo.PadLeft(2, "0"c)
            lobjCMFData.mstrFY = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear.PadLeft(2, "0"c)
            lobjCMFData.code = txtCode.Text.PadLeft(4, "0"c)
            lobjCMFData.MFKey = txtCode.Text.PadLeft(4, "0"c)
            lobjCMFData.mstrRecordToSave = mstrRecordToSave

            ' SaveRecord also receives MasterFile and this form. On False the method returns
            ' without touching Dirty, so the user's edits stay marked as unsaved.
            If lobjCMFData.SaveRecord(intMFOption, MasterFile, Me) = False Then
                Me.Cursor = Cursors.Default
                Return False
            End If
            '' Reset the local flag stating if the data on screen has been changed.
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD Then
                DisplayMessage("Add complete.")
            ElseIf _boofromDelete = True Then
                DisplayMessage("Delete complete.")
            Else
                DisplayMessage("Update complete.")
            End If

            ' Reached only after the server call succeeds; clearing Dirty stops the
            ' abandon-changes prompt on close or navigation.
            Dirty = False

            Me.Cursor = Cursors.Default
            Return True
        Catch ex As Exception
            ' Any exception during the save is shown in the status label instead of reaching the
            ' click handler.
            DisplayMessage("Save failed: " & ex.Message)
            Me.Cursor = Cursors.Default
            Return False
        End Try
    End Function
    ''' <summary>
    ''' ValidateChildren runs first so that each control's own validation fires before the checks.
    ''' The three fields are checked in screen order, and the first empty one is reported and
    ''' focused. msg is not assigned here. Text made only of spaces is not equal to "" and passes.
    ''' </summary>
    Private Function VerifyData(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        ValidateChildren()

        Try
            If txtCode.Text = "" Then
                DisplayMessage("Code is required")
                txtCode.Focus()
                Return False
            End If
            If txtName.Text = "" Then
                DisplayMessage("Name is required")
                txtName.Focus()
                Return False
            End If
            If txtAbbrev.Text = "" Then
                DisplayMessage("Abbr is required")
                txtAbbrev.Focus()
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try


        Return True
    End Function
    ''' <summary>
    ''' Walks only the form's direct child controls and matches them by type name. Text boxes are
    ''' blanked except txtFY, and check boxes are cleared. Combos try "", then " ", then "0" as
    ''' SelectedValue, stopping at the first that leaves SelectedValue not Nothing; a bound combo
    ''' whose list holds none of these keys ends with no selection.
    ''' </summary>
    Private Sub ClearScreen()
        Dim cntrl As Control
        Try
            For Each cntrl In Me.Controls
                Select Case TypeName(cntrl)
                    Case "TELTANORTextBox"
                        If cntrl.Name <> "txtFY" Then
                            cntrl.Text = ""
                        End If
                    Case "TELTANORComboBox"
                        With CType(cntrl, TELTANORComboBox)
                            Try
                                .SelectedValue = ""
                            Catch ex As Exception
                            End Try
                            If .SelectedValue Is Nothing Then
                                Try
                                    .SelectedValue = " "
                                Catch
                                End Try
                                If .SelectedValue Is Nothing Then
                                    Try
                                        .SelectedValue = "0"
                                    Catch ex As Exception
                                    End Try
                                End If
                            End If

                        End With
                    Case "TELTANORCheckBox"
                        CType(cntrl, TELTANORCheckBox).Checked = False
                    Case Else
                End Select
            Next
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Applies Mode to the controls and commands, and runs after each load or fetch. Only direct
    ''' children of the form are switched by the loops.
    ''' </summary>
    Private Sub EnableDisableFields()
        Try
            Select Case Mode
                ' Adding: everything is editable, including the code, but delete and navigation
                ' are off and the audit text is hidden.
                Case TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD
                    For Each cntrl As Control In Me.Controls
                        cntrl.Enabled = True
                    Next
                    mnuSave.Enabled = True
                    tsbSave.Enabled = True
                    ' The audit text belongs to the last fetched record, so it is hidden while a
                    ' new one is being added.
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
                    txtCode.Enabled = True

                ' Editing: everything is on except Clear, and navigation follows whether the main
                ' grid sits on its first or last row.
                Case TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_EDIT
                    For Each cntrl As Control In Me.Controls
                        cntrl.Enabled = True
                    Next
                    mnuSave.Enabled = True
                    tsbSave.Enabled = True
                    mnuDelete.Enabled = True
                    tsbDelete.Enabled = True
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow
                    tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow
                    ' The code is the record key sent as MFKey, so it is locked while an existing
                    ' record is edited.
                    txtCode.Enabled = False

                ' No record in context: save, delete and clear are off, and every direct child
                ' except the tool and menu strips is disabled.
                Case TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_NONE
                    '' We have no data associated with the current context so set all fields as disabled

                    mnuSave.Enabled = False
                    tsbSave.Enabled = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow
                    tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow

                    Dim cntrl As Control
                    For Each cntrl In Me.Controls
                        If Not TypeOf cntrl Is System.Windows.Forms.ToolStrip AndAlso Not TypeOf cntrl Is System.Windows.Forms.MenuStrip Then
                            cntrl.Enabled = False
                        End If
                    Next
                    ' Re-enabled after the loop so the user can still pick a record from the
                    ' sibling list.
                    cboSiblings.Enabled = True


            End Select

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Writes the mode text to the status strip; entering NONE also clears Dirty. Mode itself is
    ''' not changed here.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As TELTANOREnumerations.DATA_FORM_MODE)
        Try

            ' Change the mode in the statusbar and enable/disable user functions
            _SSManager.DataAccessModePanel.Text = modGlobal.ModeString(datamode)
        Catch ex As Exception
        End Try
        If datamode = TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_NONE Then
            Dirty = False
        End If

    End Sub


    ''' <summary>
    ''' The manager receives the current Mode when the form loads, so Mode must already be set
    ''' before Load runs. The caption combines _MyTitle with the user's district number and district
    ''' name.
    ''' </summary>
    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, TELTANOREnumerations.TELTANORStatusStripMode.STATUS_STRIP_NULL, Mode)
        ssStatus.BringToFront()

        CoreRoutines.SetupFormCaption(Me, _MyTitle, TELTANORClass.UserDiNo & " - " & modGlobal.CurrentDistRecord.Name, "TELTANOR/OASIS")
    End Sub

    ''' <summary>
    ''' Each command has both a menu item and a toolbar button. Both get the same icon, and the
    ''' toolbar tooltip shows the shortcut key.
    ''' </summary>
    Private Sub SetupIcons()
        '' Set the icon for this application in the taskbar to the default '24' size...
        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")

        Me.mnuSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        Me.tsbSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.ToolTipText = "Save - [F9]"
        Me.mnuExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        tsbExit.ToolTipText = "Close/Cancel - [F12]"
        Me.tsbExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap

        Me.mnuClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        Me.tsbClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap

        Me.mnuDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        Me.tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap

        Me.mnuFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap
        tsbFirst.ToolTipText = "First - [Shift + F5]"
        Me.tsbFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap

        Me.mnuNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap
        tsbNext.ToolTipText = "Next - [F6]"
        Me.tsbNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap

        Me.mnuPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        tsbPrevious.ToolTipText = "Previous - [F5]"
        Me.tsbPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap

        Me.mnuLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap
        tsbLast.ToolTipText = "Last - [Shift + F6]"
        Me.tsbLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap

        Me.mnuPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        Me.tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
    End Sub
    ''' <summary>
    ''' Builds "ID-date-time": the ID is trimmed, the date is formatted by getMMDDYYYYDateFromDate,
    ''' and the time is left-padded with zeros to eight digits before GetTimeFormatted, so 93015
    ''' becomes "00093015". Any formatting failure returns an empty string.
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Integer) As String
        'create audit info from data record.
        Dim strInfo As String = ""
        Try
            strInfo = strID.Trim & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))
        Catch
        End Try
        Return strInfo
    End Function

#End Region
    ''' <summary>
    ''' Status text goes to tslStatus; an empty string clears it, as the save handler does before
    ''' saving.
    ''' </summary>
    Private Sub DisplayMessage(pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            'Display a message on the screen
            If tslStatus Is Nothing Then Exit Sub
            tslStatus.Text = pstrMessage
        Catch ex As Exception

        End Try
    End Sub

#Region "Complicated Master File Form Overrides"
    ''' <summary>
    ''' Asks the server for the record at the main grid's current row, using txtCode when column 0
    ''' of that row is Nothing. _Relationship is replaced by a fresh record before the reply is
    ''' examined, so a failed fetch never leaves the previous record's values behind. Setdata then
    ''' copies whatever it holds to the screen.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Try
            Dim lclRecordCall As New GlobalServerCalls.RecordCall
            Dim strReturnData As String

            With lclRecordCall
                .District = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo
                .FY = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear
                If Not IsNothing(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow)) Then

                    .MFKey = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString
                Else
                    .MFKey = ""
                    .MFKey = txtCode.Text
                End If

                .MFID = _MasterFile.SecurityID

                .RC_AdditionalData = ""
            End With
            ' The two zeros are passed to the server call unchanged. The return value is a status
            ' code, and the record text itself is read afterwards from
            ' GlobalServerCalls._LastMFRecord.
            strReturnData = GlobalServerCalls.CallForMasterfileRecord(lclRecordCall, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)
            _Relationship = New TELTANORSystem.Databases.GLDSYS.VENDOR_RELATIONSHIP

            Select Case strReturnData
                ' Only this reply leads to parsing; the record is the first GetSize characters of
                ' the last reply.
                Case "03"
                    Try
                        ' If parsing fails, _Relationship stays an empty record.
                        _Relationship = _Relationship.FromString(GlobalServerCalls._LastMFRecord.Substring(0, TELTANORSystem.Databases.GLDSYS.VENDOR_RELATIONSHIP.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                    Catch
                    End Try
                Case "04"
                    DisplayMessage("Server did not respond")
                ' Any other reply shows the same message as "04" and leaves _Relationship as an
                ' empty record.
                Case Else
                    DisplayMessage("Server did not respond")
            End Select

            ' When no record was loaded, the screen fields are filled from the empty record.
            Setdata(Nothing)

        Catch
        End Try
        ' Placed outside the Try so the controls are set for Mode even when the fetch throws.
        Call EnableDisableFields()

    End Sub
    ''' <summary>
    ''' Fetches key with the same call as GetComplicatedMasterFileRecord plus an extra True
    ''' argument, and parses into a local record so _Relationship is left untouched. Returns True
    ''' when the parsed record has a Code that is not Nothing.
    ''' </summary>
    Public Function DoesRecordExist(key As String) As Boolean
        Try
            Dim lclRecordCall As New GlobalServerCalls.RecordCall
            Dim strReturnData As String


            Dim lclExec_Rel As TELTANORSystem.Databases.GLDSYS.VENDOR_RELATIONSHIP = Nothing

            With lclRecordCall
                .District = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo
                .FY = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear
                .MFKey = key
                .MFID = _MasterFile.SecurityID

                .RC_AdditionalData = ""
            End With
            strReturnData = GlobalServerCalls.CallForMasterfileRecord(lclRecordCall, GlobalServerCalls.MFOption.MF_OPTION_GET, True, 0, 0)

            Select Case strReturnData
                Case "03"
                    Try
                        lclExec_Rel = New TELTANORSystem.Databases.GLDSYS.VENDOR_RELATIONSHIP
                        lclExec_Rel = lclExec_Rel.FromString(GlobalServerCalls._LastMFRecord.Substring(0, TELTANORSystem.Databases.GLDSYS.VENDOR_RELATIONSHIP.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)


                    Catch
                    End Try
            End Select

            ' If the reply was not "03", lclExec_Rel is still Nothing, so reading Code throws and
            ' the Catch falls through to False.
            If IsNothing(lclExec_Rel.Code) = False Then
                Return True
            End If
        Catch
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Rebuilds the sibling list from fixed-width strings: characters 1–30 are the key and 31–60
    ''' the description, each right-trimmed. For "V01" padded to 30 characters followed by "Vendor
    ''' One", the key is "V01" and the combo shows "V01 - Vendor One". _FormLoading is held True
    ''' throughout, so rebinding and reselecting do not load a record.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Dim strSib As String
        Dim lintIndex As Integer
        Try
            _FormLoading = True
            _Siblings = New DataTable
            With _Siblings
                .Clear()
                .Columns.Add("Key", System.Type.GetType("System.String"))
                .Columns.Add("Description", System.Type.GetType("System.String"))
            End With
            Dim lobjRow As DataRow
            ' A zero-length array has UBound -1, so the loop adds no rows. A Nothing array throws,
            ' is swallowed, and Finally still resets _FormLoading.
            For lintIndex = 0 To UBound(pstrSibs)
                strSib = pstrSibs(lintIndex)
                lobjRow = _Siblings.NewRow
                lobjRow.Item("Key") = RTrim(Mid(strSib, 1, 30))
                lobjRow.Item("Description") = RTrim(Mid(strSib, 1, 30)) & " - " & RTrim(Mid(strSib, 31, 30))
                _Siblings.Rows.Add(lobjRow)
            Next lintIndex

            With cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    ' Selects using column 1 of the grid's current row, trimmed. If that value is
                    ' missing from the list or the read throws, the selection stays as binding
                    ' left it.
                    .SelectedValue = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim
                Catch
                End Try
            End With


        Catch
        Finally
            _FormLoading = False
        End Try

    End Sub

    Public Sub RemoveARecord(pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord

    End Sub

    ''' <summary>
    ''' Copies _Relationship to the screen; pvarData is not read. In ADD mode the code box keeps
    ''' what the user typed. Dirty is cleared in Finally, after the text assignments, because each
    ''' assignment fires a TextChanged handler that sets _Dirty; in any other order a freshly loaded
    ''' record would appear changed.
    ''' </summary>
    Public Sub Setdata(pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Try
            _FormLoading = True
            _DDLoading = True


            With _Relationship
                If Mode <> TELTANOREnumerations.DATA_FORM_MODE.DATA_FORM_MODE_ADD Then
                    txtCode.Text = .Code
                End If
                ' The audit label is built from the record's audit ID, date and time; an empty
                ' string results if formatting fails.
                tslAudit.Text = CreateAuditInfo(.AuditId, .AuditDate, .AuditTime)
                txtName.Text = .Name
                txtAbbrev.Text = .NameAbbr


            End With


        Catch
        Finally
            Dirty = False
            _FormLoading = False
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Shared so it can be attached to the shared EntryPoint._SCB.NotifyServerTimeout event. It
    ''' detaches itself and clears the shared _IsProcessing flag. Removing a handler that is not
    ''' attached does nothing, and any error from it is ignored.
    ''' </summary>
    Friend Shared Sub HandleTimeout(ByVal sender As Object)
        Try
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch
        End Try

        _IsProcessing = False
    End Sub
    ''' <summary>
    ''' Concatenates the text of any direct child controls named txtCode1 to txtCode5, each
    ''' right-padded to four characters; names not present are skipped. With only txtCode1 "A" and
    ''' txtCode2 "BC", the result is "A   BC  ". Text longer than four characters is not cut.
    ''' </summary>
    Private Function GetCurrentCode() As String
        Dim strCode As String = ""
        For i As Integer = 1 To 5
            Dim lstrCntrlName As String = "txtCode" & i.ToString
            If Me.Controls.ContainsKey(lstrCntrlName) Then
                With CType(Me.Controls(lstrCntrlName), TELTANORSystem.GUI.Controls.TELTANORTextBox)
                    strCode = strCode & .Text.PadRight(4, " "c)
                End With

            End If

        Next
        Return strCode
    End Function

    ''' <summary>
    ''' Writes the field directly, so the status-strip marker is not refreshed and the NONE-mode
    ''' rule in the Dirty setter does not apply. These handlers also fire while Setdata fills the
    ''' boxes, which is why Setdata clears Dirty last.
    ''' </summary>
    Private Sub txtCode_TextChanged(sender As Object, e As EventArgs) Handles txtCode.TextChanged

        _Dirty = True
    End Sub

    ''' <summary>
    ''' One handler serves both txtAbbrev and txtName, with the same direct write as the code box.
    ''' </summary>
    Private Sub txtAbbrev_TextChanged(sender As Object, e As EventArgs) Handles txtAbbrev.TextChanged, txtName.TextChanged
        _Dirty = True
    End Sub
End Class
