' Edits one record of a field dictionary master file at a time, as a child of the main form, whose
' grid supplies the current key and row navigation. Records are fetched from the server by key,
' unpacked into an M_DICTIONARY held in _Dictionary, and pushed into the controls by Setdata. Save
' reverses that path: it checks the controls with Verify, fills a fresh M_DICTIONARY and sends it
' as an add, update or delete. The chosen data set decides which fields the Item list offers;
' those lists are cached in _HRSPAYTablesFields and fetched from the server when missing.
' _FormLoading is raised while code moves the controls so the change handlers do not treat those
' moves as user actions, and Dirty drives the abandon-changes prompts before navigation and
' closing.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.ConstantsAndStructures

Partial Public Class frmPDMF
    Implements _IComplicatedMasterFile
    ''' <summary>
    ''' Master file descriptor set by the caller; its SecurityID identifies the file on every server
    ''' call and in the header of the saved record.
    ''' </summary>
    Private _MasterFile As CMasterfile
    ''' <summary>
    ''' Created in SetUpStatusStrips during Load; until then the Dirty setter and SetFormMode have
    ''' no strip to update.
    ''' </summary>
    Private _SSManager As TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager
    ''' <summary>
    ''' Current form mode; it decides which buttons EnableDisableFields enables and whether Save
    ''' adds, updates or does nothing.
    ''' </summary>
    Private _Mode As DATA_FORM_MODE
    Private _Dirty As Boolean
    Private _MyTitle As String
    ''' <summary>
    ''' Shared by every instance of the form; HandleTimeout clears it.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSocketProxy

    ''' <summary>
    ''' True while code, not the user, is moving the controls. cboSiblings_SelectedIndexChanged and
    ''' qcmbDataSet_Validated return early while it is set, and each method that raises it lowers it
    ''' again in a Finally block.
    ''' </summary>
    Private _FormLoading As Boolean = False
    Private _DDLoading As Boolean = False
    ''' <summary>
    ''' When True in add mode, Load skips reading the main grid's current row, so the form opens
    ''' empty instead of showing that record.
    ''' </summary>
    Private _ModeAddNoPreload As Boolean = False
    Private _InitialRow As Integer
    ''' <summary>
    ''' Working record: GetComplicatedMasterFileRecord and Save each replace it with a new instance,
    ''' and Setdata reads it to fill the controls.
    ''' </summary>
    Private _Dictionary As TELTANORSystem.Databases.PERPAY.M_DICTIONARY = New TELTANORSystem.Databases.PERPAY.M_DICTIONARY()
    Private _LastVerifyError As String = ""

    ''' <summary>
    ''' Sorted key/description list behind cboSiblings, rebuilt on every LoadSiblings call.
    ''' </summary>
    Private _Siblings As DataTable
    ''' <summary>
    ''' Lookup tables built by BuildDT. _EditType and _RetrievelOption get a blank first row plus
    ''' their choices, while _Item and _NumberOfDecimals get the same two columns but no rows.
    ''' </summary>
    Private _EditType As DataTable = New DataTable("_EditType")
    Private _RetrievelOption As DataTable = New DataTable("_RetrievelOption")
    Private _Item As DataTable = New DataTable("_Item")
    Private _NumberOfDecimals As DataTable = New DataTable("_NumberOfDecimals")
    ''' <summary>
    ''' Data set whose field list is bound to qcmbItem; qcmbDataSet_Validated compares against it so
    ''' the list is only rebuilt when the selection really changes.
    ''' </summary>
    Private _CurrentDataSet As String = ""
    Private _CurrentFormat As String = ""


    ''' <summary>
    ''' Unsaved-changes flag. The setter mirrors it into the status strip's DirtyPanel as "*" or
    ''' blank. The change handlers at the end of the class write _Dirty directly, so the panel only
    ''' refreshes when this property is assigned.
    ''' </summary>
    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal Value As Boolean)
            ' Errors from the status strip are swallowed; _Dirty is stored before the strip is
            ' touched, so the flag keeps its new value even then.
            Try
                'Make sure that if we are in some form of query that dirty'
                'can never be true'
                If Me.Mode = DATA_FORM_MODE.eModeUndefined Then
                    Value = False
                End If

                _Dirty = Value

                ' The manager and its panel exist only after SetUpStatusStrips has run in Load, so
                ' earlier assignments just store the flag.
                If Me._SSManager IsNot Nothing Then
                    If Me._SSManager.UpperStatusStrip.Items("DirtyPanel") IsNot Nothing Then
                        If _Dirty = True Then
                            Me._SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                        Else
                            Me._SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                        End If
                    End If
                End If
            Catch ex As Exception

            End Try
        End Set
    End Property

    ''' <summary>
    ''' Caption text used in the message boxes and passed to SetupFormCaption; the MasterFile setter
    ''' fills it.
    ''' </summary>
    Public Property Title() As String
        Get
            Return _MyTitle
        End Get
        Set(ByVal Value As String)
            _MyTitle = Value
        End Set
    End Property

    ''' <summary>
    ''' Read by Load, so it must be set before the form loads to take effect.
    ''' </summary>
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
    ''' Setting the master file also builds the title from its trimmed Description and SecurityID;
    ''' for example "Fields " and "PD " give "Fields (PD)". The title only changes when SecurityID
    ''' is set.
    ''' </summary>
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal Value As CMasterfile)
            _MasterFile = Value
            If Value.SecurityID IsNot Nothing Then
                Me.Title = Trim(Value.Description) & " (" & Trim(Value.SecurityID) & ")"
            End If
        End Set
    End Property

    ''' <summary>
    ''' This setter only stores the value, so EnableDisableFields has to run for the buttons to
    ''' follow a later change.
    ''' </summary>
    Friend Property Mode() As TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal Value As TELTANOREnumerations.DATA_FORM_MODE)
            _Mode = Value
        End Set
    End Property

    ''' <summary>
    ''' When the form closes with unsaved changes in add or update mode, answering No to the abandon
    ''' prompt cancels the close. Settings are saved either way, even when the close is cancelled.
    ''' </summary>
    Private Sub frmPDMF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.Dirty Then
            If Me.Mode = DATA_FORM_MODE.eModeUpdate OrElse Me.Mode = DATA_FORM_MODE.eModeAdd Then
                If Me.Dirty AndAlso MsgBox("The data on the form has been changed." & Chr(13) & Chr(10) & _
                "Do you wish to abandon your change?", MsgBoxStyle.YesNo, Me._MyTitle) = MsgBoxResult.No Then
                    e.Cancel = True
                End If
            End If
        End If
        SaveSettings()
    End Sub

    ''' <summary>
    ''' Load order matters. The table list is fetched before LoadDropDowns binds qcmbDataSet to it,
    ''' BuildDT fills the lookup tables the other combos bind to, and the status strips exist before
    ''' the first record is shown.
    ''' </summary>
    Private Sub frmPDMF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call GlobalServerCalls.GetDatabaseTables(EntryPoint._MySocketProxy)
        BuildDT()
        LoadDropDowns()
        Me.LoadSettings()
        Call SetUpStatusStrips()
        Call SetupIcons()
        ' An add with no preload leaves the controls empty; every other case loads the key from
        ' column 0 of the main grid's current row.
        If Me.Mode = DATA_FORM_MODE.eModeAdd AndAlso Me.ModeAddNoPreload = True Then
        Else
            Dim pstrFirstKey As String = _
            EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString
            SetDropDowns(pstrFirstKey)
        End If
        ' Runs after the record is loaded so the navigation buttons match the grid's position.
        EnableDisableFields()

    End Sub

    ''' <summary>
    ''' Fills the lookup tables. The columns are added to _EditType first and cloned to the other
    ''' three tables before any rows are added, because Clone copies only the schema. Each filled
    ''' table starts with a blank row, and Verify rejects that empty Value as a missing choice.
    ''' Always returns an empty string.
    ''' </summary>
    Private Function BuildDT() As String
        Dim _NewRow As DataRow
        With Me._EditType
            .Columns.Add("Value")
            .Columns.Add("Description")

            Me._Item = .Clone
            Me._RetrievelOption = .Clone
            Me._NumberOfDecimals = .Clone

            _NewRow = .NewRow
            _NewRow.Item("Value") = ""
            _NewRow.Item("Description") = ""
            .Rows.Add(_NewRow)
            _NewRow = .NewRow
            _NewRow.Item("Value") = "X"
            _NewRow.Item("Description") = "No Edit"
            .Rows.Add(_NewRow)
            _NewRow = .NewRow
            _NewRow.Item("Value") = "D"
            _NewRow.Item("Description") = "Date"
            .Rows.Add(_NewRow)
            _NewRow = .NewRow
            _NewRow.Item("Value") = "N"
            _NewRow.Item("Description") = "Number"
            .Rows.Add(_NewRow)
        End With
        With Me._RetrievelOption
            _NewRow = .NewRow
            _NewRow.Item("Value") = ""
            _NewRow.Item("Description") = ""
            .Rows.Add(_NewRow)
            _NewRow = .NewRow
            _NewRow.Item("Value") = "L"
            _NewRow.Item("Description") = "Log Time"
            .Rows.Add(_NewRow)
            _NewRow = .NewRow
            _NewRow.Item("Value") = "P"
            _NewRow.Item("Description") = "Print Time"
            .Rows.Add(_NewRow)
        End With

        Return ""
    End Function

    ''' <summary>
    ''' Binds the three fixed combos. DataSource is set before DisplayMember and ValueMember, so for
    ''' a moment SelectedValue can be a whole DataRowView; SetFieldDropdown and
    ''' qcmbDataSet_Validated guard against that text.
    ''' </summary>
    Private Function LoadDropDowns() As String
        With Me.qcmbDataSet
            .DataSource = _HRSPAYTables
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        With Me.qcmbEditType
            .DataSource = Me._EditType
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        With Me.qcmbRetrievalType
            .DataSource = _RetrievelOption
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        'Item List can't be preloaded
        Return ""
    End Function

    ''' <summary>
    ''' The wait cursor doubles as a busy flag, so a click that arrives while another toolbar action
    ''' is running is ignored. Save only runs when a mode is set, and the status message is cleared
    ''' first so an old message does not sit beside the new result.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSave.Click, mnuSave.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            'Save data to database'
            If Me.Mode <> DATA_FORM_MODE.eModeUndefined Then
                DisplayMessage("")
                Save()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Closing goes through frmPDMF_FormClosing, which may prompt the user and cancel.
    ''' </summary>
    Private Sub tsbExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbExit.Click, mnuExit.Click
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
    ''' Clear is only enabled in add mode, by EnableDisableFields.
    ''' </summary>
    Private Sub tsbClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbClear.Click, mnuClear.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor

            Call ClearScreen()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Raised only for the duration of a delete, so that Save sends the delete option instead of
    ''' add or update.
    ''' </summary>
    Private _boofromDelete As Boolean = False

    ''' <summary>
    ''' Deleting reuses Save, so the form must pass Verify before the delete is sent. Save catches
    ''' its own exceptions, so the line after it always runs and lowers the flag again.
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuDelete.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            'Delete the record on the server'
            _boofromDelete = True
            Save()
            _boofromDelete = False
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The navigation handlers share one pattern: ask before abandoning unsaved changes in add or
    ''' update mode, move the main grid, then load the key it returns. An Exit Sub inside the Try
    ''' still runs the Finally, so the cursor and _FormLoading are restored. _FormLoading is raised
    ''' so that the sibling combo's change event, fired by SetDropDowns, does not load the record a
    ''' second time.
    ''' </summary>
    Private Sub tsbFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbFirst.Click, mnuFirst.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If (Me.Mode = DATA_FORM_MODE.eModeUpdate OrElse Me.Mode = DATA_FORM_MODE.eModeAdd) Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & Chr(13) & Chr(10) & _
                    "Do you wish to abandon your change?", MsgBoxStyle.YesNo, Me._MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            Me._FormLoading = True
            Dim holdValue As String
            holdValue = EntryPoint._mainForm.GoToFirstRow(0)
            ' A blank key leaves the current record on screen.
            If holdValue.Trim <> "" Then
                SetDropDowns(holdValue)
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as tsbFirst_Click, moving one row back.
    ''' </summary>
    Private Sub tsbPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPrevious.Click, mnuPrevious.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If (Me.Mode = DATA_FORM_MODE.eModeUpdate OrElse Me.Mode = DATA_FORM_MODE.eModeAdd) Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & Chr(13) & Chr(10) & _
                    "Do you wish to abandon your change?", MsgBoxStyle.YesNo, Me._MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            Me._FormLoading = True
            Dim holdValue As String
            holdValue = EntryPoint._mainForm.GoToPreviousRow(0)
            If holdValue.Trim <> "" Then
                SetDropDowns(holdValue)
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            Me._FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as tsbFirst_Click, moving one row forward.
    ''' </summary>
    Private Sub tsbNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbNext.Click, mnuNext.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If (Me.Mode = DATA_FORM_MODE.eModeUpdate OrElse Me.Mode = DATA_FORM_MODE.eModeAdd) Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & Chr(13) & Chr(10) & _
                    "Do you wish to abandon your change?", MsgBoxStyle.YesNo, Me._MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            Me._FormLoading = True
            Dim holdValue As String
            holdValue = EntryPoint._mainForm.GoToNextRow(0)
            If holdValue.Trim <> "" Then
                SetDropDowns(holdValue)
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            Me._FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as tsbFirst_Click, moving to the last row.
    ''' </summary>
    Private Sub tsbLast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbLast.Click, mnuLast.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor

            If (Me.Mode = DATA_FORM_MODE.eModeUpdate OrElse Me.Mode = DATA_FORM_MODE.eModeAdd) Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & Chr(13) & Chr(10) & _
                    "Do you wish to abandon your change?", MsgBoxStyle.YesNo, Me._MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            Me._FormLoading = True
            Dim holdValue As String
            holdValue = EntryPoint._mainForm.GoToLastRow(0)
            If holdValue.Trim <> "" Then
                SetDropDowns(holdValue)
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            Me._FormLoading = False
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
    ''' Lets the user jump to another record by choosing it in the sibling combo. It is ignored
    ''' while code fills the combo, and in add mode, so choosing a sibling does not overwrite what
    ''' is being entered. The main grid is moved to the chosen key first because
    ''' GetComplicatedMasterFileRecord reads its key from the grid's current row.
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSiblings.SelectedIndexChanged
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            ' Checked before the wait cursor is set, so an early exit here leaves the cursor
            ' untouched.
            If Me._FormLoading = True Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            If Me.Mode = DATA_FORM_MODE.eModeAdd Then
                Exit Sub
            End If

            If (Me.Mode = DATA_FORM_MODE.eModeUpdate OrElse Me.Mode = DATA_FORM_MODE.eModeAdd) Then
                If Me.Dirty Then
                    If MsgBox("The data on the form has been changed." & Chr(13) & Chr(10) & _
                    "Do you wish to abandon your change?", MsgBoxStyle.YesNo, Me._MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If

            'Sibling combo'
            EntryPoint._mainForm.GoToRowForCode(Me.cboSiblings.SelectedValue.ToString, 0)
            SetDropDowns(Me.cboSiblings.SelectedValue.ToString)

        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Selects the key in the sibling combo, then loads the record. The key that is fetched comes
    ''' from the main grid's current row, not from holdValue, so callers move the grid first.
    ''' Setting SelectedValue raises the combo's change event, which callers suppress with
    ''' _FormLoading. Always returns an empty string.
    ''' </summary>
    Private Function SetDropDowns(ByVal holdValue As String) As String
        'Set the sibling drop down.'
        cboSiblings.SelectedValue = holdValue

        GetComplicatedMasterFileRecord()

        Return ""
    End Function

    ''' <summary>
    ''' Errors while saving settings are swallowed so they cannot stop the close.
    ''' </summary>
    Private Sub SaveSettings()
        Try
            SaveCustomSettings.SaveFormSettings(Me, "")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub LoadSettings()
        Try
            SaveCustomSettings.LoadFormSettings(Me, 890, 700, "")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Validates the controls, builds a new M_DICTIONARY from them and sends it to the server.
    ''' Returns False on any failure and True once SaveRecord succeeds. In add mode the key in
    ''' txtCode is looked up first, and an existing record stops the add.
    ''' </summary>
    Private Function Save() As Object Implements _IComplicatedMasterFile.Save
        Try
            ' In undefined mode nothing is saved.
            If Me.Mode = DATA_FORM_MODE.eModeUndefined Then Return False

            'Verify data'
            Dim MFErr As String = ""
            If Not Verify(MFErr) Then
                Return False
            End If
            'Get option'
            Dim myOption As GlobalServerCalls.MFOption
            If Me.Mode = DATA_FORM_MODE.eModeAdd Then

                'Check to see if the record exists'
                Dim CheckThis As String
                CheckThis = ""
                CheckThis = Me.txtCode.Text
                If DoesRecordExist(CheckThis) Then
                    Me.DisplayMessage("This record already exists")
                    Me.txtCode.Focus()
                    Me.Cursor = Cursors.Default
                    Return False
                End If
            End If

            ' A fresh record, so no values from the loaded one carry over into what is sent.
            _Dictionary = New TELTANORSystem.Databases.PERPAY.M_DICTIONARY()

            With _Dictionary
                ' The combos' SelectedValue holds the code values from the lookup tables, for
                ' example "X", "D" or "N" for the edit type.
                .MdcDataSet = Me.qcmbDataSet.SelectedValue.ToString
                .MdcDataSetType = Me.txtType1.Text
                .MdcEditType = Me.qcmbEditType.SelectedValue.ToString
                .MdcFieldName = Me.txtCode.Text
                ' For the '*SC' data set the length is fixed at 20 instead of being read from
                ' qtxtLength, which SetFieldDropdown leaves blank for that set. Blank numeric
                ' boxes below are stored as 0.
                If .MdcDataSet = "*SC" Then
                    .MdcItemLen = 20
                Else
                    .MdcItemLen = CInt(Me.qtxtLength.Text)
                End If
                ' A '*SC' item typed in (checked by Verify) has no list entry: its text is the item.
                .MdcItemName = If(Me.qcmbItem.SelectedValue Is Nothing, Me.qcmbItem.Text, Me.qcmbItem.SelectedValue.ToString)
                .MdcItemType = Me.qtxtType2.Text
                .MdcName = Me.txtName.Text
                If Me.qtxtDecimals.Text = "" Then
                    .MdcNumDecPlaces = 0
                Else
                    .MdcNumDecPlaces = CInt(Me.qtxtDecimals.Text)
                End If
                .MdcRetrievalTime = Me.qcmbRetrievalType.SelectedValue.ToString
                If Me.qtxtCharacters.Text = "" Then
                    .MdcSubItemNumChars = 0
                Else
                    .MdcSubItemNumChars = CInt(Me.qtxtCharacters.Text)
                End If
                If Me.qtxtStartingPosition.Text = "" Then
                    .MdcSubItemStart = 0
                Else
                    .MdcSubItemStart = CInt(Me.qtxtStartingPosition.Text)
                End If
                'Finished with setting data'
            End With

            ' Delete overrides add or update when the call came from tsbDelete_Click.
            If Me.Mode = DATA_FORM_MODE.eModeAdd Then
                myOption = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                myOption = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If
            If Me._boofromDelete Then
                myOption = GlobalServerCalls.MFOption.MF_OPTION_DELETE
            End If

            ' Header of the record sent: the master file ID is padded right to 4 characters, and
            ' the district and year are padded left with zeros to 2, so district "5" becomes "05".
            ' The key is the code typed in txtCode, and the body is the dictionary serialized for
            ' the server's data type.
            Dim objDefault As New ComplexMasterFileData
            objDefault.mstrmasterfileID = Me._MasterFile.SecurityID.PadRight(4, " "c)
            objDefault.mstrDistrict = TELTANORClass.UserDiNo.PadLeft(2, "0"c)
            objDefault.mstrFY = TELTANORClass.UserYear.PadLeft(2, "0"c)
            objDefault.code = Me.txtCode.Text
            objDefault.MFKey = Me.txtCode.Text
            objDefault.mstrRecordToSave = _Dictionary.AsString(EntryPoint._MySocketProxy.ServerDataType)
            ' A False from SaveRecord ends the save without a success message and without clearing
            ' Dirty.
            If Not objDefault.SaveRecord(myOption, Me.MasterFile, Me) Then
                Me.Cursor = Cursors.Default
                Return False
            End If

            If Me.Mode = DATA_FORM_MODE.eModeAdd Then
                Me.DisplayMessage("Add complete.")
            Else
                If Me._boofromDelete Then
                    Me.DisplayMessage("Delete complete.")
                Else
                    Me.DisplayMessage("Update complete.")
                End If
            End If
            ' Assigned through the property so the status strip marker is cleared as well.
            Me.Dirty = False
            Me.Cursor = Cursors.Default
            Return True
        Catch ex As Exception
            ' Any exception, including a CInt failure on a non-numeric box, shows this message and
            ' returns False.
            Me.DisplayMessage("The record was not saved.")
            Me.Cursor = Cursors.Default
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Checks the controls in a fixed order and stops at the first failure, showing its message and
    ''' focusing the control. ValidateChildren runs first so pending Validated handlers, such as the
    ''' one that rebuilds the Item list for a new data set, have run before the checks. A
    ''' non-numeric value in a numeric box makes CInt throw, and the Catch returns False without a
    ''' message.
    ''' </summary>
    Private Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        Me.ValidateChildren()

        Try

            If Trim(Me.txtCode.Text) = "" Then
                DisplayMessage("Field Name is required.")
                Me.txtCode.Focus()
                Return False
            ElseIf Trim(Me.txtName.Text) = "" Then
                DisplayMessage("Description is required.")
                Me.txtName.Focus()
                Return False
            ElseIf Me.qcmbDataSet.SelectedValue.ToString = "" Then
                DisplayMessage("Data Set is required.")
                Me.qcmbDataSet.Focus()
                Return False
            End If

            ' Outside '*SC' the item must be chosen from the list. For '*SC' it may be typed, and
            ' typed text that is not in the list is checked against the server by VerifySCItem.
            If Me.qcmbDataSet.SelectedValue.ToString <> "*SC" Then
                If Me.qcmbItem.SelectedValue.ToString = "" Then
                    DisplayMessage("Item is required.")
                    Me.qcmbItem.Focus()
                    Return False
                End If
            Else
                If Me.qcmbItem.Text = "" Then
                    DisplayMessage("Item is required.")
                    Me.qcmbItem.Focus()
                    Return False
                End If
                If Me.qcmbItem.SelectedValue Is Nothing AndAlso Not GlobalServerCalls.VerifySCItem(EntryPoint._MySocketProxy, Me.qcmbItem.Text) Then
                    DisplayMessage("The entered Item doesn't exist.")
                    Me.qcmbItem.Focus()
                    Return False
                End If
            End If

            ' Starting position is required for every data set, including '*SC', where
            ' SetFieldDropdown fills it with "01".
            If Me.qtxtStartingPosition.Text = "" Then
                DisplayMessage("Starting Position is required.")
                Me.qtxtStartingPosition.Focus()
                Return False
            End If

            If Me.qcmbEditType.SelectedValue.ToString = "" Then
                DisplayMessage("Edit Type is required.")
                Me.qcmbEditType.Focus()
                Return False
            End If

            If Me.qcmbRetrievalType.SelectedValue.ToString = "" Then
                DisplayMessage("Retrieval Time is required.")
                Me.qcmbRetrievalType.Focus()
                Return False
            End If

            ' Outside '*SC' the character count is required and may be at most 20, and for Type2
            ' "NN" it must be 0. '*SC' skips this because SetFieldDropdown fixes the count at 20.
            If Me.qcmbDataSet.SelectedValue.ToString <> "*SC" Then
                If Me.qtxtCharacters.Text <> "" Then
                    If Me.qtxtType2.Text = "NN" Then
                        If CInt(Me.qtxtCharacters.Text) = 0 Then

                        Else
                            DisplayMessage("Number of characters must be zero for numeric fields.")
                            Me.qtxtCharacters.Focus()
                            Return False
                        End If
                    End If
                    If CInt(Me.qtxtCharacters.Text) > 20 Then
                        DisplayMessage("Number of characters may not be greater than 20.")
                        Me.qtxtCharacters.Focus()
                        Return False
                    End If
                Else
                    DisplayMessage("Number of characters is required.")
                    Me.qtxtCharacters.Focus()
                    Return False
                End If
            End If

            ' For items whose type is neither "N" nor "NN", the subitem must fit in the field. The
            ' last position is start plus count minus 1: start 3 with 5 characters ends at 7,
            ' which fails for a length of 6 and passes for 7 or more.
            If Me.qcmbDataSet.SelectedValue.ToString <> "*SC" Then
                If Me.qtxtType2.Text <> "N" AndAlso Me.qtxtType2.Text <> "NN" Then
                    If CInt(Me.qtxtStartingPosition.Text) + CInt(Me.qtxtCharacters.Text) - 1 < 0 Then
                        DisplayMessage("The length of the subitem may not be zero.")
                        Me.qtxtCharacters.Focus()
                        Return False
                    End If
                    If CInt(Me.qtxtStartingPosition.Text) + CInt(Me.qtxtCharacters.Text) - 1 > CInt(Me.qtxtLength.Text) Then
                        DisplayMessage("The length of the subitem is longer than the field.")
                        Me.qtxtCharacters.Focus()
                        Return False
                    End If
                End If
            End If

            ' Print Time ("P") is only accepted with the '*SC' data set.
            If Me.qcmbRetrievalType.SelectedValue.ToString = "P" AndAlso Me.qcmbDataSet.SelectedValue.ToString <> "*SC" Then
                DisplayMessage("Retrieval Time may only be Print Time if the Data Set is '*SC'.")
                Me.qcmbRetrievalType.Focus()
                Return False
            End If

            If Me.qtxtDecimals.Text <> "" AndAlso CInt(Me.qtxtDecimals.Text) > 4 Then
                DisplayMessage("Number of decimal places may not be greater than 4.")
                Me.qtxtDecimals.Focus()
                Return False
            End If

            ' The decimals box must hold exactly "0" unless the edit type is "N"; a blank box also
            ' fails this check.
            If Me.qcmbEditType.SelectedValue.ToString <> "N" AndAlso Me.qtxtDecimals.Text <> "0" Then
                DisplayMessage("Number of decimal places must be zero if the edit type is not Number.")
                Me.qtxtDecimals.Focus()
                Return False
            End If

        Catch ex As Exception

            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Empties every text box except txtFY and sets every combo to the first of "", " " or "0" that
    ''' it accepts; a combo whose list has none of these is left with no selection. Check boxes are
    ''' unchecked. Only controls placed directly on the form are visited, not those inside
    ''' containers.
    ''' </summary>
    Private Sub ClearScreen()
        Try
            For Each mctlControl As Control In Me.Controls
                Select Case TypeName(mctlControl)
                    Case "TELTANORTextBox"
                        If mctlControl.Name = "txtFY" Then    ' Do not erase the year'
                        Else
                            mctlControl.Text = ""
                        End If
                    Case "TELTANORComboBox"
                        With (CType(mctlControl, TELTANORComboBox))
                            Try
                                .SelectedValue = ""
                            Catch ex As Exception
                                'Didn't work'

                            End Try
                            If .SelectedValue Is Nothing Then
                                'Try space'
                                Try
                                    .SelectedValue = " "
                                Catch ex As Exception

                                End Try
                                If .SelectedValue Is Nothing Then
                                    'Try zero'
                                    Try
                                        .SelectedValue = "0"
                                    Catch ex As Exception

                                    End Try
                                End If
                            End If
                        End With
                    Case "TELTANORCheckBox"
                        CType(mctlControl, TELTANORCheckBox).Checked = False
                End Select
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets button and control state from Mode. Add mode disables Delete and row navigation and
    ''' allows a new key in txtCode. Update mode disables Clear and the key box. Undefined mode also
    ''' disables Save, Delete and every top-level control except the menu and toolbar. In update and
    ''' undefined modes, First and Previous are off on the grid's first row, and Next and Last are
    ''' off on its last row.
    ''' </summary>
    Private Sub EnableDisableFields()
        Try

            Select Case Me.Mode
                Case DATA_FORM_MODE.eModeAdd
                    Me.tslAudit.Visible = False

                    Me.mnuDelete.Enabled = False
                    Me.tsbDelete.Enabled = False

                    Me.mnuFirst.Enabled = False
                    Me.tsbFirst.Enabled = False
                    Me.mnuPrevious.Enabled = False
                    Me.tsbPrevious.Enabled = False
                    Me.mnuNext.Enabled = False
                    Me.tsbNext.Enabled = False
                    Me.mnuLast.Enabled = False
                    Me.tsbLast.Enabled = False

                    Me.mnuClear.Enabled = True
                    Me.tsbClear.Enabled = True

                    'Keys are _uneditable_ in update mode'
                    Me.txtCode.Enabled = True

                Case DATA_FORM_MODE.eModeUpdate
                    Me.mnuClear.Enabled = False
                    Me.tsbClear.Enabled = False

                    Me.mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    Me.tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    Me.mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    Me.tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    Me.mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    Me.tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    Me.mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    Me.tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow()

                    ' Allow the user to change grid row during view/update'
                    Me.txtCode.Enabled = False

                Case DATA_FORM_MODE.eModeUndefined
                    Me.mnuSave.Enabled = False
                    Me.tsbSave.Enabled = False
                    Me.mnuDelete.Enabled = False
                    Me.tsbDelete.Enabled = False

                    Me.mnuClear.Enabled = False
                    Me.tsbClear.Enabled = False

                    Me.mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    Me.tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    Me.mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    Me.tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                    Me.mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    Me.tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    Me.mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow()
                    Me.tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow()

                    ' Disable all controls outside the menu and toolbar'
                    Dim mctlControl As Control
                    For Each mctlControl In Me.Controls
                        If Not (TypeOf (mctlControl) Is ToolStrip OrElse TypeOf (mctlControl) Is MenuStrip) Then
                            mctlControl.Enabled = False
                        End If
                    Next
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows the mode text in the status strip; switching to undefined mode also clears Dirty. The
    ''' strip update is skipped silently when the manager does not exist yet.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        Try
            Me._SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception
        End Try
        If datamode = DATA_FORM_MODE.eModeUndefined Then
            Me.Dirty = False
        End If
    End Sub

    ''' <summary>
    ''' Creates the status strip manager that the Dirty setter and SetFormMode use, passing it the
    ''' current Mode, and sets the caption from the title and the user's district number and name.
    ''' The title must already be set, so MasterFile has to be assigned before Load.
    ''' </summary>
    Private Sub SetUpStatusStrips()
        Me._SSManager = New TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager(Me)

        Me._SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, TELTANORStatusStripMode.eModeStandard, Me.Mode)

        Me.ssStatus.BringToFront()

        TELTANORSystem.TELTANORNetBase.CoreRoutines.SetupFormCaption(Me, Me._MyTitle, TELTANORClass.UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")
    End Sub

    ''' <summary>
    ''' Menu items and toolbar buttons share the same icons, and the tooltips list the keys shown to
    ''' the user.
    ''' </summary>
    Private Sub SetupIcons()
        Me.Icon = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")

        Me.mnuSave.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        Me.tsbSave.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        Me.tsbSave.ToolTipText = "Save - [F9]"

        Me.mnuExit.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        Me.tsbExit.ToolTipText = "Close/Cancel - [F12]"
        Me.tsbExit.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap

        Me.mnuClear.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        Me.tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        Me.tsbClear.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap

        Me.mnuDelete.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        Me.tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        Me.tsbDelete.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap

        Me.mnuFirst.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap
        Me.tsbFirst.ToolTipText = "First - [Shift + F5]"
        Me.tsbFirst.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap

        Me.mnuNext.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap
        Me.tsbNext.ToolTipText = "Next - [F5]"
        Me.tsbNext.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap

        Me.mnuPrevious.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        Me.tsbPrevious.ToolTipText = "Previous - [F6]"
        Me.tsbPrevious.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap

        Me.mnuLast.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap
        Me.tsbLast.ToolTipText = "Last - [Shift + F6]"
        Me.tsbLast.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap

        Me.mnuPrintScreen.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        Me.tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        Me.tsbPrintScreen.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap

    End Sub

    ''' <summary>
    ''' Builds the audit text as ID, date and time joined by hyphens. The time number is padded with
    ''' zeros to 8 digits before formatting, so 93000 becomes "00093000". Any failure returns an
    ''' empty string.
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Integer) As String

        Dim audString As String = ""

        Try
            audString = strID.Trim & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))
        Catch ex As Exception
        End Try

        Return audString
    End Function

    ''' <summary>
    ''' Writes to the status label. A missing label or any error is ignored, so the method can be
    ''' called before the label exists.
    ''' </summary>
    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            If Me.tslStatus Is Nothing Then
                'No status label available yet.'
                Exit Sub
            End If
            Me.tslStatus.Text = pstrMessage
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the record whose key is in column 0 of the main grid's current row, falling back to
    ''' the sibling combo's value when that cell is Nothing, and shows it through Setdata. Return
    ''' code "03" is the only case that unpacks a record, taken from the first M_DICTIONARY.GetSize
    ''' characters of _LastMFRecord. Any other code shows a message, and the empty record created at
    ''' the start is still passed to Setdata.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Try

            Dim ReturnCode As String
            Dim objRecordCall As New GlobalServerCalls.RecordCall
            _Dictionary = New TELTANORSystem.Databases.PERPAY.M_DICTIONARY()

            With objRecordCall
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                If Not IsNothing(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow())) Then
                    .MFKey = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString
                Else
                    .MFKey = ""
                    .MFKey = Trim(Me.cboSiblings.SelectedValue.ToString)
                End If
                .MFID = Me._MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            ReturnCode = GlobalServerCalls.CallForMasterfileRecord(objRecordCall, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)

            Select Case ReturnCode
                Case "03"
                    Try
                        _Dictionary = New TELTANORSystem.Databases.PERPAY.M_DICTIONARY()
                        ' A parse failure keeps the empty record created just above.
                        _Dictionary = _Dictionary.FromString(GlobalServerCalls._LastMFRecord.Substring(0, TELTANORSystem.Databases.PERPAY.M_DICTIONARY.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                    Catch ex As Exception

                    End Try


                Case "04"
                    'Record not found'
                    DisplayMessage("Server did not respond")
                    Exit Select
                Case Else
                    DisplayMessage("Server did not respond")
                    Exit Select
            End Select

            If Not IsNothing(_Dictionary) Then

                Setdata(Nothing)

            End If

        Catch ex As Exception
        End Try
        ' Runs even when the fetch fails, so the buttons still follow the grid position.
        Me.EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Asks the server for the given key without touching _Dictionary or the controls. Returns True
    ''' when _Data, which is parsed from the reply if the code is "03", has MdcFieldName set; any
    ''' exception returns False.
    ''' </summary>
    Public Function DoesRecordExist(ByVal key As String) As Boolean
        Try
            Dim ReturnCode As String
            Dim objRecordCall As New GlobalServerCalls.RecordCall
            Dim _Data As New TELTANORSystem.Databases.PERPAY.M_DICTIONARY()

            With objRecordCall
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                .MFKey = key
                .MFID = Me._MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            ReturnCode = GlobalServerCalls.CallForMasterfileRecord(objRecordCall, GlobalServerCalls.MFOption.MF_OPTION_GET, True, 0, 0)

            Select Case ReturnCode
                Case "03"
                    Try
                        _Data = New TELTANORSystem.Databases.PERPAY.M_DICTIONARY()
                        _Data = _Data.FromString(GlobalServerCalls._LastMFRecord.Substring(0, TELTANORSystem.Databases.PERPAY.M_DICTIONARY.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                    Catch ex As Exception
                    End Try
            End Select

            If Not IsNothing(_Data.MdcFieldName) Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Fills the sibling combo from fixed-width strings: characters 1 to 30 are the key and 31 to
    ''' 60 the description, both right-trimmed. For example, "A1" padded to 30 characters and
    ''' followed by "Pay field" gives key "A1" and text "A1 - Pay field". Rows are sorted by key
    ''' through a DataView, and then the main grid's current key is selected. _FormLoading stays
    ''' raised throughout so the combo's change event does not load records while the combo is
    ''' rebound.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Try
            Me._FormLoading = True
            Me._Siblings = New DataTable()
            With Me._Siblings
                .Clear()
                .Columns.Add("Key", Type.GetType("System.String"))
                .Columns.Add("Description", Type.GetType("System.String"))
            End With

            'Populate the work table'
            Dim tmpRow As DataRow
            For Each tmpStr As String In pstrSibs
                tmpRow = Me._Siblings.NewRow
                'Load both the description and the code'
                tmpRow("Key") = RTrim(Mid(tmpStr, 1, 30))
                tmpRow("Description") = RTrim(Mid(tmpStr, 1, 30)) & " - " & RTrim(Mid(tmpStr, 31, 30))
                Me._Siblings.Rows.Add(tmpRow)
            Next

            Dim dvDataView As New DataView(Me._Siblings, Nothing, "Key", DataViewRowState.CurrentRows)
            Me._Siblings = dvDataView.ToTable()
            With Me.cboSiblings
                .Clear()
                .DataSource = Me._Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                ' If the grid has no current key, the error is ignored.
                Try
                    .SelectedValue = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString.Trim
                Catch ex As Exception

                End Try
            End With

        Catch ex As Exception
        Finally
            Me._FormLoading = False
        End Try
    End Sub

    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord

    End Sub

    ''' <summary>
    ''' Copies _Dictionary into the controls; the argument is not read. The Item list is rebuilt for
    ''' the record's data set before the item is selected, using cached fields when
    ''' _HRSPAYTablesFields already holds rows for that table and fetching them from the server
    ''' otherwise. Dirty is reset in the Finally because the control changes fire the change
    ''' handlers that set it.
    ''' </summary>
    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Try
            Me._FormLoading = True
            Me._DDLoading = True
            With _Dictionary
                Me.txtCode.Text = .MdcFieldName
                Me.txtName.Text = .MdcName
                Me.qcmbDataSet.SelectedValue = .MdcDataSet
                ' Recorded so qcmbDataSet_Validated does not rebuild the list again for the same
                ' data set.
                Me._CurrentDataSet = Me.qcmbDataSet.SelectedValue.ToString

                Dim strFilter As String = "Table = '" & .MdcDataSet.Trim & "'"
                Try
                    Dim dt1 As DataTable = New DataView(_HRSPAYTablesFields, strFilter, "Value", DataViewRowState.CurrentRows) With {.RowFilter = strFilter}.ToTable()
                    If dt1.Rows.Count > 0 Then
                        If dt1.Rows(0).Item("Table").ToString = Me.qcmbDataSet.SelectedValue.ToString Then
                            Call Me.SetFieldDropdown()
                        Else
                            Call GlobalServerCalls.GetDatabaseTablesFields(EntryPoint._MySocketProxy, .MdcDataSet)
                            Call Me.SetFieldDropdown()
                        End If
                    Else
                        Call GlobalServerCalls.GetDatabaseTablesFields(EntryPoint._MySocketProxy, .MdcDataSet)
                        Call Me.SetFieldDropdown()
                    End If
                Catch ex As Exception
                    ' Any error while filtering the cache falls back to a fetch from the server.
                    Call GlobalServerCalls.GetDatabaseTablesFields(EntryPoint._MySocketProxy, .MdcDataSet)
                    Call Me.SetFieldDropdown()
                End Try

                ' Must follow SetFieldDropdown, which rebinds qcmbItem to the data set's fields.
                ' Selecting the item moves the bound view, and the stored type and length written
                ' below then replace the bound values. A '*SC' item is typed, not listed: the box is
                ' set up for typing as qcmbDataSet_Validated does, and takes the item as its text.
                Me.qcmbItem.DropDownStyle = If(.MdcDataSet = "*SC", ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
                Me.qcmbItem.SelectedValue = .MdcItemName
                If .MdcDataSet = "*SC" Then Me.qcmbItem.Text = .MdcItemName
                Me.qtxtStartingPosition.Text = CStr(.MdcSubItemStart)
                Me.qtxtCharacters.Text = CStr(.MdcSubItemNumChars)
                Me.qtxtDecimals.Text = CStr(.MdcNumDecPlaces)
                Me.qcmbRetrievalType.SelectedValue = .MdcRetrievalTime
                Me.qtxtType2.Text = .MdcItemType
                Me.txtType1.Text = .MdcDataSetType
                Me.qtxtLength.Text = CStr(.MdcItemLen)

                Me.qcmbEditType.SelectedValue = .MdcEditType

                Me.tslAudit.Text = CreateAuditInfo(.MdcAuditId, .MdcAuditDate, .MdcAuditTime)


            End With
        Catch ex As Exception
        Finally
            Me.Dirty = False
            Me._FormLoading = False
        End Try

    End Sub

    ''' <summary>
    ''' Shared handler for the server timeout notice. It unhooks itself from EntryPoint._SCB,
    ''' ignoring any failure to do so, and then clears the shared _IsProcessing flag.
    ''' </summary>
    Friend Shared Sub HandleTimeout(ByVal sender As Object)
        'Only the first timeout notification is processed.'
        Try
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception
        End Try
        _IsProcessing = False
    End Sub

    ''' <summary>
    ''' Builds a key from txtCode1 through txtCode5, taking only the boxes present on the form and
    ''' padding each to 4 characters; "AB" and "C" give "AB  C   ". Returns an empty string when
    ''' none of those boxes exist.
    ''' </summary>
    Private Function GetCurrentCode() As String
        'Get the key values'
        Dim SeekThis As String
        SeekThis = ""

        For i As Integer = 1 To 5
            Dim tmpStr As String = "txtCode" & i.ToString
            If Me.Controls.ContainsKey(tmpStr) Then
                SeekThis &= CType(Me.Controls.Item(tmpStr), TELTANORTextBox).Text.PadRight(4, CChar(" "))
            End If
        Next

        Return SeekThis
    End Function

    ''' <summary>
    ''' Rebinds qcmbItem to the fields of the selected data set, filtered from _HRSPAYTablesFields
    ''' and sorted by Value, so that table's fields must already be loaded. For '*SC' the type and
    ''' length boxes are unbound and cleared, and the subitem boxes get fixed values and are locked.
    ''' For any other set, the Type and Length boxes are bound to the view so they follow the chosen
    ''' item.
    ''' </summary>
    Private Function SetFieldDropdown() As String

        ' A SelectedValue that prints as a DataRowView means the combo's ValueMember is not in
        ' effect yet, so there is no table name to filter on.
        If Me.qcmbDataSet.SelectedValue.ToString = "System.Data.DataRowView" Then
            Return ""
        End If

        Dim strFilter As String = "Table = '" & Me.qcmbDataSet.SelectedValue.ToString & "'"
        Dim _NewView As DataView
        _NewView = New DataView(_HRSPAYTablesFields, strFilter, "Value", DataViewRowState.CurrentRows)

        With Me.qcmbItem
            .DataSource = Nothing
            .DataSource = _NewView
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With
        Try
            ' Existing bindings are removed first because adding a second binding to the same Text
            ' property throws.
            Me.qtxtType2.DataBindings.Clear()
            Me.qtxtLength.DataBindings.Clear()
        Catch ex As Exception
        End Try

        Select Case Me.qcmbDataSet.SelectedValue.ToString
            Case "*SC"
                Me.qtxtType2.Text = ""
                Me.txtType1.Text = ""
                Me.qtxtLength.Text = ""
                ' Edit type "X" with 0 decimals passes Verify's decimals rule, and the start and
                ' count satisfy the required-field checks.
                Me.qtxtStartingPosition.Text = "01"
                Me.qtxtCharacters.Text = "20"
                Me.qtxtDecimals.Text = "0"
                Me.qcmbEditType.SelectedValue = "X"
                Me.qtxtStartingPosition.Enabled = False
                Me.qtxtCharacters.Enabled = False
                Me.qtxtDecimals.Enabled = False
                Me.qcmbEditType.Enabled = False
            Case Else
                Me.qtxtType2.DataBindings.Add("Text", _NewView, "Type")
                Me.qtxtLength.DataBindings.Add("Text", _NewView, "Length")
                Me.qtxtStartingPosition.Enabled = True
                Me.qtxtCharacters.Enabled = True
                Me.qtxtDecimals.Enabled = True
                Me.qcmbEditType.Enabled = True
        End Select

        Return ""
    End Function

    ''' <summary>
    ''' Reacts when the user leaves qcmbDataSet with a different data set. It records the new set,
    ''' marks the form dirty and switches the Item box to typed entry for '*SC' and list-only
    ''' otherwise. The Item list is rebuilt from cached fields when _HRSPAYTablesFields already has
    ''' rows for that table; otherwise the fields are fetched from the server first.
    ''' </summary>
    Private Sub qcmbDataSet_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles qcmbDataSet.Validated
        'Changing data types.'
        If Me._FormLoading = False Then

            If Not Me.qcmbDataSet.SelectedValue Is Nothing Then
                If Me.qcmbDataSet.SelectedValue.ToString <> "" Then
                    If Me.qcmbDataSet.SelectedValue.ToString <> Me._CurrentDataSet Then
                        Me._CurrentDataSet = Me.qcmbDataSet.SelectedValue.ToString
                        Me._Dirty = True

                        Select Case Me.qcmbDataSet.SelectedValue.ToString
                            Case "*SC"
                                Me.qcmbItem.DropDownStyle = ComboBoxStyle.DropDown
                            Case Else
                                Me.qcmbItem.DropDownStyle = ComboBoxStyle.DropDownList
                        End Select

                        If Me.qcmbDataSet.SelectedValue.ToString <> "System.Data.DataRowView" Then

                            Dim strFilter As String = "Table = '" & Me.qcmbDataSet.SelectedValue.ToString.Trim & "'"

                            Try
                                Dim dt1 As DataTable = New DataView(_HRSPAYTablesFields, strFilter, "Value", DataViewRowState.CurrentRows) With {.RowFilter = strFilter}.ToTable()
                                If dt1.Rows.Count > 0 Then
                                    ' Exit Sub skips the server fetch below when the cache already
                                    ' covers this table.
                                    If dt1.Rows(0).Item("Table").ToString = Me.qcmbDataSet.SelectedValue.ToString Then
                                        Call Me.SetFieldDropdown()
                                        Exit Sub
                                    End If
                                End If
                            Catch ex As Exception
                            End Try

                            'Currently not in data set'

                        End If

                        'Get the new data set.'
                        Call GlobalServerCalls.GetDatabaseTablesFields(EntryPoint._MySocketProxy, Me.qcmbDataSet.SelectedValue.ToString)
                        Call Me.SetFieldDropdown()
                    End If
                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Any edit to these boxes marks the form dirty. The field is written directly, so the status
    ''' strip marker is not refreshed here.
    ''' </summary>
    Private Sub txtCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.TextChanged, txtName.TextChanged, qtxtStartingPosition.TextChanged, qtxtCharacters.TextChanged, qtxtDecimals.TextChanged
        Me._Dirty = True
    End Sub

    ''' <summary>
    ''' Any change of item, edit type or retrieval time marks the form dirty, including changes made
    ''' by code while loading; Setdata resets the flag afterwards.
    ''' </summary>
    Private Sub qcmbItem_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles qcmbEditType.SelectedValueChanged, qcmbRetrievalType.SelectedValueChanged, qcmbItem.SelectedValueChanged
        Me._Dirty = True
    End Sub


End Class
