' Edit form for level-code master records: it fetches the record for the main form's current grid
' row, shows its fields, checks edits and sends adds, updates and deletes through
' ComplexMasterFileData. The navigation buttons and the siblings drop-down move the main grid's
' current row, then call SetDropDowns, which reloads the record through
' GetComplicatedMasterFileRecord and Setdata. _LevelCode is the shared record buffer: the fetch
' fills it, Setdata copies it into the controls, and SaveData refills it from the controls before
' serialising it. Mode decides which buttons and fields are enabled and whether a save adds or
' updates, while _boofromDelete turns a save into a delete.
Imports TELTANORSystem.TELTANORNetBase
Imports VelriLia.GlobalServerCalls
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.Databases
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations

Partial Public Class frmBMLCMF
    Implements _IComplicatedMasterFile

#Region "Private Members"
    Private _MasterFile As CMasterfile
    Private _SSManager As TELTANORStatusStripManager
    Private _Mode As ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE
    Private _Dirty As Boolean
    Private _MyTitle As String
    ''' <summary>
    ''' Shared across every instance of this form; HandleTimeout is the only shown code that writes
    ''' it, setting it back to False.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    ''' <summary>
    ''' _FormLoading is raised while controls are filled by code, so
    ''' cboSiblings_SelectedIndexChanged ignores the selection changes that result.
    ''' </summary>
    Private _FormLoading As Boolean = False, _DDLoading As Boolean = False
    Private _ModeAddNoPreload As Boolean = False
    Private _InitialRow As Integer
    Private Shared _SearchSocket As TELTANORSocketProxy
#End Region

#Region "Properties"
    ''' <summary>
    ''' Record buffer for the level code being shown. GetComplicatedMasterFileRecord replaces it
    ''' with a fresh instance before each fetch, and SaveData overwrites its fields from the
    ''' controls before serialising it.
    ''' </summary>
    Private _LevelCode As New TELTANORSystem.Databases.BENMGT.M_LEVEL_CODE
    Private _LastVerifyError As String = ""
    Private _Siblings As DataTable
    ''' <summary>
    ''' Two-row lookup bound to cmbLevelCode by BuildDT: a blank entry and "A"/"Age". VerifyData
    ''' treats "A" as the only type that allows an age range.
    ''' </summary>
    Private _LevelType As New DataTable("_LevelType")
    Private _CurrentFormat As String = ""
    ''' <summary>
    ''' Raised only by tsbDelete_Click for the span of its SaveData call, so that SaveData skips
    ''' validation and sends a delete instead of an add or update.
    ''' </summary>
    Private _boofromDelete As Boolean = False

    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal Value As Boolean)
            ' Any failure while updating the status strip is swallowed, but the flag has already
            ' been stored by then.
            Try

                ' No record is being edited in ModeNull, so the form can never be marked dirty
                ' there.
                If Mode = DATA_FORM_MODE.ModeNull Then
                    Value = False
                End If

                _Dirty = Value
                ' The marker is written only once SetUpStatusStrips has created the manager and
                ' its "DirtyPanel" item exists; before that, only the field changes.
                If _SSManager Is Nothing Then Exit Property
                If _SSManager.UpperStatusStrip.Items("DirtyPanel") Is Nothing Then Exit Property
                If _Dirty = True Then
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
            Return _MyTitle
        End Get
        Set(ByVal Value As String)
            _MyTitle = Value
        End Set
    End Property

    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            ModeAddNoPreload = _ModeAddNoPreload
        End Get
        Set(ByVal Value As Boolean)
            _ModeAddNoPreload = Value
        End Set
    End Property

    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            InitialRow = _InitialRow
        End Get
        Set(ByVal Value As Integer)
            _InitialRow = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter reads Value.SecurityID, so assigning Nothing here raises an exception.
    ''' </summary>
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            MasterFile = _MasterFile
        End Get
        Set(ByVal Value As CMasterfile)
            ' Get a reference to the calling Masterfile
            _MasterFile = Value

            If Not Value.SecurityID Is Nothing Then
                ' The caption joins the trimmed description and ID, for example "Levels  " and "BL
                ' " give "Levels (BL)". The title stays unchanged when SecurityID is Nothing.
                Title = RTrim(Value.Description) + " (" + RTrim(Value.SecurityID) + ")"
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting Mode has no side effects. EnableDisableFields must run afterwards for the buttons
    ''' and fields to match the new mode.
    ''' </summary>
    Friend Property Mode() As ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Mode = _Mode
        End Get
        Set(ByVal Value As ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
            _Mode = Value
        End Set
    End Property
#End Region

#Region "Form Events"
    Private Sub frmBMLCMF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only unsaved Add or Edit changes trigger the prompt. Answering No cancels the close, but
        ' SaveSettings below still runs either way.
        If Dirty = True Then
            If Mode = DATA_FORM_MODE.ModeAdd Or Mode = DATA_FORM_MODE.ModeEdit Then
                If Dirty = True Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        e.Cancel = True
                    End If
                End If
            End If
        End If
        SaveSettings()
    End Sub

    Private Sub frmBMLCMF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The order matters. BuildDT binds cmbLevelCode before Setdata selects a level type, and
        ' the status strips must exist before Setdata clears Dirty, whose setter writes to the
        ' strip.
        BuildDT()
        LoadSettings()
        SetUpStatusStrips()
        SetupIcons()
        ' In Add mode with no preload, no record is fetched and the fields stay empty. In every
        ' other case, column 1 of the main grid's current row is passed to SetDropDowns to load
        ' that record.
        If (Mode = DATA_FORM_MODE.ModeAdd) AndAlso (ModeAddNoPreload = True) Then

        Else
            Dim pstrCode As String
            pstrCode = _mainForm.qgrdMasterFileData.GetCellValue(1, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString
            SetDropDowns(pstrCode)
        End If
        ' Runs after any load, so the buttons and txtCode match the mode even when no record was
        ' fetched.
        EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Fills _LevelType and binds it to cmbLevelCode. It adds columns without checking, so it
    ''' relies on being called once per form instance, as Load does. The return value is always "".
    ''' </summary>
    Private Function BuildDT() As String
        With _LevelType
            .Columns.Add("Value")
            .Columns.Add("Description")
            Dim nRow As DataRow = .NewRow
            nRow.Item("Value") = ""
            nRow.Item("Description") = ""
            .Rows.Add(nRow)
            nRow = .NewRow
            nRow.Item("Value") = "A"
            nRow.Item("Description") = "Age"
            .Rows.Add(nRow)
        End With

        cmbLevelCode.DataSource = _LevelType
        cmbLevelCode.DisplayMember = "Description"
        cmbLevelCode.ValueMember = "Value"

        Return ""
    End Function

#End Region

#Region "Toolbar events"

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click, tsbSave.Click
        ' The wait cursor doubles as a busy flag: a second click while an operation is running
        ' does nothing.
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor

            ' Don't do anything if we're not in a Data Entry Mode!
            If Mode = DATA_FORM_MODE.ModeNull Then Exit Sub

            DisplayMessage("")

            SaveData()

        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click, tsbExit.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor

            Me.Close()
        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClear.Click, tsbClear.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor

            ClearScreen()

        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click, tsbDelete.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            ' The cursor is set only after confirmation, so Cancel leaves the cursor untouched.
            If MessageBox.Show("Are you sure you want to delete this record?", TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.Cancel Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' SaveData catches its own exceptions and returns, so the flag is always reset on the
            ' next line.
            _boofromDelete = True
            SaveData()
            _boofromDelete = False
        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFirst.Click, tsbFirst.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor

            ' The same abandon-changes check is repeated in each navigation handler. Answering No
            ' stops before the main grid moves, so the form and the grid stay on the same record.
            If Mode = DATA_FORM_MODE.ModeAdd Or Mode = DATA_FORM_MODE.ModeEdit Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & _
                        "Do you wish to abandon your change?", _
                        MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            ' Keeps cboSiblings_SelectedIndexChanged from reacting when SetDropDowns changes the
            ' siblings selection. Finally clears the flag even if navigation fails.
            _FormLoading = True
            ' A blank code from the main form leaves the displayed record unchanged. Otherwise the
            ' new row is loaded, and GetComplicatedMasterFileRecord refreshes the enabled state of
            ' the navigation buttons.
            Dim pstrCode As String = _mainForm.GoToFirstRow(0)
            If Not pstrCode.Trim = "" Then
                SetDropDowns(pstrCode)
            End If
        Catch
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrevious.Click, tsbPrevious.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor

            If Mode = DATA_FORM_MODE.ModeAdd Or Mode = DATA_FORM_MODE.ModeEdit Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & _
                        "Do you wish to abandon your change?", _
                        MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            _FormLoading = True
            Dim pstrCode As String = _mainForm.GoToPreviousRow(0)
            If Not pstrCode.Trim = "" Then
                SetDropDowns(pstrCode)
            End If
        Catch
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNext.Click, tsbNext.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor

            If Mode = DATA_FORM_MODE.ModeAdd Or Mode = DATA_FORM_MODE.ModeEdit Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & _
                        "Do you wish to abandon your change?", _
                        MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            _FormLoading = True
            Dim pstrCode As String = _mainForm.GoToNextRow(0)
            If Not pstrCode.Trim = "" Then
                SetDropDowns(pstrCode)
            End If
        Catch
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLast.Click, tsbLast.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor

            If Mode = DATA_FORM_MODE.ModeAdd Or Mode = DATA_FORM_MODE.ModeEdit Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & _
                        "Do you wish to abandon your change?", _
                        MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            _FormLoading = True
            Dim pstrCode As String = _mainForm.GoToLastRow(0)
            If Not pstrCode.Trim = "" Then
                SetDropDowns(pstrCode)
            End If
        Catch
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    Private Sub tsbPrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintScreen.Click, tsbPrintScreen.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor

            TELTANORFormPrinter.PrintForm(Me, True, True)
        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region "Control events"
    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSiblings.SelectedIndexChanged
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            ' Ignores selection changes made by code during loading or navigation.
            If _FormLoading = True Then Exit Sub
            Me.Cursor = Cursors.WaitCursor

            ' In Add mode, picking a sibling does not jump to another record, so the new entry
            ' being typed is kept.
            If Mode = DATA_FORM_MODE.ModeAdd Then Exit Sub
            If Mode = DATA_FORM_MODE.ModeAdd Or Mode = DATA_FORM_MODE.ModeEdit Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbNewLine & _
                        "Do you wish to abandon your change?", _
                        MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            ' The main grid is moved first because GetComplicatedMasterFileRecord builds the
            ' record key from the grid's current row.
            _mainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString, 0)
            SetDropDowns(cboSiblings.SelectedValue.ToString)
        Catch

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Syncs the siblings drop-down to the given code, then fetches and shows the record for the
    ''' main grid's current row. The return value is always "".
    ''' </summary>
    Private Function SetDropDowns(ByVal holdValue As String) As String

        cboSiblings.SelectedValue = holdValue

        GetComplicatedMasterFileRecord()

        Return ""
    End Function
#End Region

#Region "Form Support"

    Private Sub SaveSettings()
        Try
            SaveFormSettings(Me, "")
        Catch
        End Try
    End Sub

    Private Sub LoadSettings()
        Try
            ' The two numbers are passed to LoadFormSettings together with the form. Their meaning
            ' is defined by that routine.
            LoadFormSettings(Me, 518, 439, "")
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Returns False when the mode is ModeNull, when validation fails, when an add would duplicate
    ''' an existing key, when the server save fails, or on any exception, each with a status message
    ''' except the first. Returns True after a successful add, update or delete, which also clears
    ''' Dirty.
    ''' </summary>
    Private Function SaveData() As Object Implements _IComplicatedMasterFile.Save
        'Verifies data entered are valid before saving, and saves
        Dim strToSave As String, strMsg As String, blnVerify As Boolean
        Dim strAction As MFOption

        Try

            If Mode = DATA_FORM_MODE.ModeNull Then
                Return False
            End If

            ' A delete skips VerifyData, so a record can be removed even when its displayed fields
            ' would not pass validation.
            If _boofromDelete = False Then
                strMsg = ""

                blnVerify = CType(Me, _IComplicatedMasterFile).Verify(strMsg)
                If Not blnVerify Then

                    Return False
                End If
            End If


            If Mode = DATA_FORM_MODE.ModeAdd Then
                ' The duplicate check uses the district padded to two digits plus the code. For
                ' example, district "7" and code "AB" give key "07AB", the same key later sent as
                ' MFKey.
                strToSave = UserDiNo.PadLeft(2, "0"c) & CType(Me.Controls("txtCode"), TELTANORTextBox).Text
                If DoesRecordExist(strToSave) Then
                    DisplayMessage("This record already exists")
                    Cursor = Cursors.Default
                    Return False
                End If
            End If


            With _LevelCode

                ' An empty age is stored as "00", and other ages are left-padded, so "5" becomes
                ' "05". Setdata turns "00" back into an empty box, so an age entered as "0" shows
                ' as blank after reload.
                If CType(Me.Controls("txtAgeFrom"), TELTANORTextBox).Text = "" Then
                    .BlcAgeLow = "00"
                Else
                    .BlcAgeLow = CType(Me.Controls("txtAgeFrom"), TELTANORTextBox).Text.PadLeft(2, "0"c)
                End If

                If CType(Me.Controls("txtAgeTo"), TELTANORTextBox).Text = "" Then
                    .BlcAgeHigh = "00"
                Else
                    .BlcAgeHigh = CType(Me.Controls("txtAgeTo"), TELTANORTextBox).Text.PadLeft(2, "0"c)
                End If
                .BlcDist = UserDiNo
                .BlcLevel = CType(Me.Controls("txtCode"), TELTANORTextBox).Text
                ' Throws if the combo has no selected value. The outer Catch then reports "Save
                ' failed".
                .BlcLevelType = CType(Me.Controls("cmbLevelCode"), TELTANORComboBox).SelectedValue.ToString
                .BlcName = CType(Me.Controls("txtName"), TELTANORTextBox).Text
                .BlcNameAbbr = CType(Me.Controls("txtAbbrev"), TELTANORTextBox).Text
            End With

            If Mode = DATA_FORM_MODE.ModeAdd Then
                strAction = MFOption.MF_OPTION_ADD
            Else
                strAction = MFOption.MF_OPTION_UPDATE
            End If
            ' Checked after the Add/Update choice so that a delete always wins, whatever the mode.
            If _boofromDelete = True Then
                strAction = MFOption.MF_OPTION_DELETE
            End If

            With New ComplexMasterFileData
                ' Fixed-width fields for the server request: the security ID is right-padded to 4
                ' characters (for example "AB" becomes "AB  "), and district and year are
                ' left-padded with zeros to 2.
                .mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " "c)
                .mstrDistrict = UserDiNo.PadLeft(2, "0"c)
                .mstrFY = UserYear.PadLeft(2, "0"c)
                .code = CType(Me.Controls("txtCode"), TELTANORTextBox).Text
                .MFKey = UserDiNo.PadLeft(2, "0"c) & CType(Me.Controls("txtCode"), TELTANORTextBox).Text
                ' The record is serialised in the format reported by the socket proxy's
                ' ServerDataType, the same format GetComplicatedMasterFileRecord uses when
                ' parsing.
                .mstrRecordToSave = _LevelCode.AsString(_MySocketProxy.ServerDataType)

                If Not .SaveRecord(strAction, MasterFile, Me) Then
                    Me.Cursor = Cursors.Default
                    Return False
                End If
            End With

            If Mode = DATA_FORM_MODE.ModeAdd Then
                DisplayMessage("Add complete.")
            Else
                If _boofromDelete = True Then
                    DisplayMessage("Delete complete.")
                Else
                    DisplayMessage("Update complete.")
                End If
            End If
            Dirty = False
            Me.Cursor = Cursors.Default
            Return True
        Catch ex As Exception
            DisplayMessage("Save failed: " & ex.Message)
            Me.Cursor = Cursors.Default
            Return False
        End Try
    End Function

    Private Function VerifyData(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        ' ValidateChildren runs first so that pending control validation has finished before the
        ' field checks read the text. The msg argument is not written here, and each failure
        ' reports through the status strip instead.
        ValidateChildren()
        Try
            If Trim(txtCode.Text) = "" Then
                DisplayMessage("Level Code is required.")
                txtCode.Focus()
                Return False
            End If

            If Trim(txtName.Text) = "" Then
                DisplayMessage("Name is required.")
                txtName.Focus()
                Return False
            End If

            If Trim(txtAbbrev.Text) = "" Then
                DisplayMessage("Abbreviation is required.")
                txtAbbrev.Focus()
                Return False
            End If

            ' Level type "A" requires both ages, and any other type forbids them. An exception,
            ' for example from a Nothing SelectedValue, lands in Catch and returns False with no
            ' message.
            If cmbLevelCode.SelectedValue.ToString <> "A" Then
                If txtAgeFrom.Text.Length <> 0 OrElse txtAgeTo.Text.Length <> 0 Then
                    DisplayMessage("Level type must be 'Age' when an age range is entered.")
                    cmbLevelCode.Focus()
                    Return False
                End If
            Else
                If txtAgeFrom.Text.Length = 0 Then
                    DisplayMessage("Must enter an age range when level type is 'Age'.")
                    txtAgeFrom.Focus()
                    Return False
                Else
                    If txtAgeTo.Text.Length = 0 Then
                        DisplayMessage("Must enter an age range when level type is 'Age'.")
                        txtAgeTo.Focus()
                        Return False
                    Else
                        ' Both ages are zero-padded to two characters and compared as strings, so
                        ' "5" against "12" becomes "05" < "12" and passes, while "30" against "12"
                        ' fails.
                        If txtAgeFrom.Text.PadLeft(2, "0"c) > txtAgeTo.Text.PadLeft(2, "0"c) Then
                            DisplayMessage("Starting age may not be greated than the ending age.")
                            txtAgeTo.Focus()
                            Return False
                        End If
                    End If
                End If
            End If

        Catch
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Empties text boxes except txtFY, resets combo boxes, and unchecks check boxes, visiting only
    ''' controls placed directly on the form. Clearing the text raises the TextChanged handler
    ''' below, which sets _Dirty.
    ''' </summary>
    Private Sub ClearScreen()
        Dim ctlTemp As Control
        Try
            For Each ctlTemp In Me.Controls
                Select Case TypeName(ctlTemp)
                    Case "TELTANORTextBox"
                        If ctlTemp.Name = "txtFY" Then Continue For
                        ctlTemp.Text = ""
                    Case "TELTANORComboBox"
                        With CType(ctlTemp, TELTANORComboBox)
                            Try
                                ' Combo boxes bind different value sets, so "", then " ", then "0"
                                ' are tried in turn, stopping at the first that leaves a
                                ' selection.
                                .SelectedValue = ""
                            Catch ex As Exception
                            End Try
                            If .SelectedValue Is Nothing Then
                                Try
                                    .SelectedValue = " "
                                Catch ex As Exception
                                End Try
                            End If
                            If .SelectedValue Is Nothing Then
                                Try
                                    .SelectedValue = "0"
                                Catch ex As Exception
                                End Try
                            End If
                        End With
                    Case "TELTANORCheckBox"
                        DirectCast(ctlTemp, TELTANORCheckBox).Checked = False
                End Select
            Next ctlTemp
            ctlTemp = Nothing
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Sets button and field availability for the current Mode. Any error ends the method silently,
    ''' leaving whatever was already set.
    ''' </summary>
    Private Sub EnableDisableFields()
        On Error GoTo EnableDisableFields_ERR

        Dim ctlTemp As Control
        Select Case Mode
            ' Add mode hides the audit label and blocks delete and navigation, so the new entry
            ' cannot be left by moving rows. txtCode is enabled because only a new record takes a
            ' code.
            Case DATA_FORM_MODE.ModeAdd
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

            ' In Edit mode the key field is locked, and navigation buttons are enabled only where
            ' the main grid has a row to move to.
            Case DATA_FORM_MODE.ModeEdit
                mnuClear.Enabled = False
                tsbClear.Enabled = False
                mnuFirst.Enabled = Not _mainForm.OnFirstRow
                tsbFirst.Enabled = Not _mainForm.OnFirstRow
                mnuPrevious.Enabled = Not _mainForm.OnFirstRow
                tsbPrevious.Enabled = Not _mainForm.OnFirstRow
                mnuNext.Enabled = Not _mainForm.OnLastRow
                tsbNext.Enabled = Not _mainForm.OnLastRow
                mnuLast.Enabled = Not _mainForm.OnLastRow
                tsbLast.Enabled = Not _mainForm.OnLastRow
                txtCode.Enabled = False

            Case DATA_FORM_MODE.ModeNull
                mnuSave.Enabled = False
                tsbSave.Enabled = False
                mnuDelete.Enabled = False
                tsbDelete.Enabled = False
                mnuClear.Enabled = False
                tsbClear.Enabled = False
                mnuFirst.Enabled = Not _mainForm.OnFirstRow
                tsbFirst.Enabled = Not _mainForm.OnFirstRow
                mnuPrevious.Enabled = Not _mainForm.OnFirstRow
                tsbPrevious.Enabled = Not _mainForm.OnFirstRow
                mnuNext.Enabled = Not _mainForm.OnLastRow
                tsbNext.Enabled = Not _mainForm.OnLastRow
                mnuLast.Enabled = Not _mainForm.OnLastRow
                tsbLast.Enabled = Not _mainForm.OnLastRow
                ' Disables every top-level control except tool and menu strips, then re-enables
                ' cboSiblings, so browsing stays possible while editing is not.
                For Each ctlTemp In Me.Controls
                    If Not TypeOf (ctlTemp) Is System.Windows.Forms.ToolStrip AndAlso Not TypeOf (ctlTemp) Is MenuStrip Then
                        ctlTemp.Enabled = False
                    End If
                Next ctlTemp
                cboSiblings.Enabled = True
        End Select
        Exit Sub
EnableDisableFields_ERR:
        Exit Sub
    End Sub

    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        Try
            ' The mode text is shown in the status strip's mode panel if it exists. Leaving
            ' ModeNull does not change Dirty; entering it clears the flag.
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch
        End Try
        If datamode = DATA_FORM_MODE.ModeNull Then Me.Dirty = False
    End Sub

    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, TELTANORStatusStripMode.ssModeManual, Mode)
        ssStatus.BringToFront()
        ' The caption combines _MyTitle, which the MasterFile setter fills, with the district
        ' number and name.
        Call SetupFormCaption(Me, _MyTitle, UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")
    End Sub

#End Region

#Region "Form Utility Functions"
    Private Sub SetupIcons()
        Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")
        mnuSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.ToolTipText = "Save - [F9]"
        mnuExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        tsbExit.ToolTipText = "Close/Cancel - [F12]"
        tsbExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        mnuClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        tsbClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        mnuDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        mnuFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap
        tsbFirst.ToolTipText = "First - [Shift + F5]"
        tsbFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap
        mnuNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap
        tsbNext.ToolTipText = "Next - [F5]"
        tsbNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap
        mnuPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        tsbPrevious.ToolTipText = "Previous - [F6]"
        tsbPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        mnuLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap
        tsbLast.ToolTipText = "Last - [Shift + F6]"
        tsbLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap
        mnuPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
    End Sub

    ''' <summary>
    ''' Builds "ID-date-time" from the record's audit fields. The time is zero-padded to 8 digits
    ''' before formatting, so 93015 becomes "00093015". Any failure returns "".
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Integer) As String
        Dim strTemp As String = ""
        Try
            strTemp = strID.Trim & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & GetTimeFormatted(CType(strTime, String).PadLeft(8, "0"c))
        Catch
        End Try
        Return strTemp
    End Function

    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            ' Messages sent before the status label exists are dropped.
            If tslStatus Is Nothing Then Exit Sub
            tslStatus.Text = pstrMessage
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the record for the main grid's current row into _LevelCode and shows it. Under On
    ''' Error Resume Next, a failing statement is skipped instead of ending the method.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        On Error Resume Next

        Dim callrecord As RecordCall = New RecordCall
        _LevelCode = New TELTANORSystem.Databases.BENMGT.M_LEVEL_CODE

        With callrecord
            .District = UserDiNo
            .FY = UserYear
            ' With a grid row, the key is the district, then column 0 padded to 6 characters, then
            ' column 1. Without a value in column 0, it falls back to the zero-padded district
            ' plus the txtCode text.
            If Not IsNothing(_mainForm.qgrdMasterFileData.GetCellValue(0, _mainForm.qgrdMasterFileData.GetCurrentRow)) Then
                .MFKey = UserDiNo & _
                    _mainForm.qgrdMasterFileData.GetCellValue(0, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString.PadRight(6, " "c) & _
                    _mainForm.qgrdMasterFileData.GetCellValue(1, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString
            Else
                .MFKey = ""
                .MFKey = UserDiNo.PadLeft(2, "0"c) & CType(Me.Controls("txtCode"), TELTANORTextBox).Text
            End If
            .MFID = _MasterFile.SecurityID
            .RC_AdditionalData = ""
        End With

        Dim pstrResponse As String
        pstrResponse = CallForMasterfileRecord(callrecord, MFOption.MF_OPTION_GET, 0, 0)

        Select Case pstrResponse
            ' Only a "03" response fills _LevelCode, from the leading part of _LastMFRecord that
            ' is M_LEVEL_CODE.GetSize long. Every other response shows the same message.
            Case "03"
                ' A parse failure is skipped by On Error Resume Next (a Try cannot share the method with it).
                _LevelCode = _LevelCode.FromString(_LastMFRecord.Substring(0, TELTANORSystem.Databases.BENMGT.M_LEVEL_CODE.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)
            Case "04"
                DisplayMessage("Server did not respond")
            Case Else
                DisplayMessage("Server did not respond")
        End Select

        ' Setdata runs only when the fetch produced a BlcDist value, so a failed fetch leaves the
        ' controls as they were, while EnableDisableFields still runs.
        If Not IsNothing(_LevelCode.BlcDist) Then
            Setdata(Nothing)
        End If
        EnableDisableFields()

    End Sub

    ''' <summary>
    ''' Returns True when the server answers "03" and the returned text parses into a record with a
    ''' BlcDist value. Any other response, a parse failure or an exception gives False.
    ''' </summary>
    Public Function DoesRecordExist(ByVal key As String) As Boolean
        Try
            Dim callrecord As RecordCall = New RecordCall
            Dim pFrcko As TELTANORSystem.Databases.BENMGT.M_LEVEL_CODE = New TELTANORSystem.Databases.BENMGT.M_LEVEL_CODE

            With callrecord
                .District = UserDiNo
                .FY = UserYear
                .MFKey = key
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            Dim pstrResponse As String
            pstrResponse = CallForMasterfileRecord(callrecord, MFOption.MF_OPTION_GET, True, 0, 0)

            If pstrResponse = "03" Then
                Try
                    pFrcko = New TELTANORSystem.Databases.BENMGT.M_LEVEL_CODE
                    pFrcko = pFrcko.FromString(_LastMFRecord.Substring(0, TELTANORSystem.Databases.BENMGT.M_LEVEL_CODE.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)
                Catch
                End Try
            End If

            If Not IsNothing(pFrcko.BlcDist) Then Return True Else Return False

        Catch
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Each entry is fixed width: characters 1–30 are the key and 31–60 the description, both
    ''' right-trimmed. For example, a key "A1" with the text "Adults" becomes value "A1" and display
    ''' "A1 - Adults". An empty array adds no rows.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Dim i As Integer
        Dim pvarSibs As String
        Dim pfrRow As DataRow

        Try
            ' Raised so that rebinding cboSiblings does not trigger the record reload in its
            ' SelectedIndexChanged handler. Finally lowers it again.
            _FormLoading = True
            ' Create a table of the lookup table
            _Siblings = New DataTable
            With _Siblings
                .Clear()
                .Columns.Add("Key", Type.GetType("System.String"))
                .Columns.Add("Description", Type.GetType("System.String"))

                For i = 0 To UBound(pstrSibs, 1)
                    pvarSibs = pstrSibs(i)
                    pfrRow = .NewRow
                    pfrRow("Key") = RTrim(Mid(pvarSibs, 1, 30))
                    pfrRow("Description") = RTrim(Mid(pvarSibs, 1, 30)) & " - " & RTrim(Mid(pvarSibs, 31, 30))
                    .Rows.Add(pfrRow)
                Next i
            End With

            With cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    ' Selects the entry matching column 0 of the main grid's current row, trimmed
                    ' to match the trimmed keys. A failure leaves the default selection.
                    .SelectedValue = _mainForm.qgrdMasterFileData.GetCellValue(0, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim
                Catch
                End Try
            End With
        Catch
        Finally
            _FormLoading = False
        End Try
    End Sub

    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord

    End Sub

    ''' <summary>
    ''' Copies _LevelCode into the controls. The pvarData argument is not used. In Add mode txtCode
    ''' keeps what the user typed, and "00" ages are shown as empty boxes, the reverse of SaveData.
    ''' </summary>
    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Try
            _FormLoading = True
            _DDLoading = True
            With _LevelCode
                If Mode <> DATA_FORM_MODE.ModeAdd Then CType(Me.Controls("txtCode"), TELTANORTextBox).Text = .BlcLevel
                tslAudit.Text = CreateAuditInfo(.BlcAuditId, .BlcAuditDate, .BlcAuditTime)
                CType(Me.Controls("txtName"), TELTANORTextBox).Text = .BlcName
                CType(Me.Controls("txtAbbrev"), TELTANORTextBox).Text = .BlcNameAbbr
                If .BlcAgeLow = "00" Then
                    CType(Me.Controls("txtAgeFrom"), TELTANORTextBox).Text = ""
                Else
                    CType(Me.Controls("txtAgeFrom"), TELTANORTextBox).Text = .BlcAgeLow
                End If
                If .BlcAgeHigh = "00" Then
                    CType(Me.Controls("txtAgeTo"), TELTANORTextBox).Text = ""
                Else
                    CType(Me.Controls("txtAgeTo"), TELTANORTextBox).Text = .BlcAgeHigh
                End If
                ' Trimmed so a padded stored type such as "A " still matches the "A" entry in
                ' _LevelType.
                CType(Me.Controls("cmbLevelCode"), TELTANORComboBox).SelectedValue = Trim(.BlcLevelType)

            End With
        Catch
        Finally
            ' Filling the controls raises TextChanged and sets _Dirty, so the flag is cleared here
            ' through the property, which also clears the status-strip marker.
            Me.Dirty = False
            _FormLoading = False
        End Try

    End Sub

    ''' <summary>
    ''' Unregisters itself from _SCB.NotifyServerTimeout, so it runs once per registration, then
    ''' clears the shared _IsProcessing flag.
    ''' </summary>
    Friend Shared Sub HandleTimeout(ByVal sender As Object)

        Try
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch
        End Try

        _IsProcessing = False

    End Sub

    ''' <summary>
    ''' Joins the text of any controls named txtCode1 to txtCode5 that exist, each right-padded to 4
    ''' characters. For example, "AB" and "C" give "AB  C   ". If none exist, the result is "".
    ''' </summary>
    Private Function GetCurrentCode() As String
        Dim strCode As String = "", intX As Integer
        For intX = 1 To 5
            Dim strControlName As String = "txtCode" & intX.ToString
            If Me.Controls.ContainsKey(strControlName) Then
                Dim pt As TELTANORTextBox = CType(Me.Controls(strControlName), TELTANORTextBox)
                strCode = strCode & pt.Text.PadRight(4, " "c)
            End If
        Next
        Return strCode
    End Function

#End Region

#Region "Keypress handlers for dirty flag change"
    ''' <summary>
    ''' Sets the backing field directly, so the status-strip "*" marker is only updated the next
    ''' time the Dirty property is set.
    ''' </summary>
    Private Sub txtCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCode.TextChanged, txtName.TextChanged, txtAbbrev.TextChanged, txtAgeFrom.TextChanged, txtAgeTo.TextChanged
        _Dirty = True
    End Sub

    ''' <summary>
    ''' Any level-type change marks the form dirty, including ones made by Setdata, which clears the
    ''' flag when it finishes.
    ''' </summary>
    Private Sub cmbLevelCode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLevelCode.SelectedIndexChanged
        _Dirty = True
    End Sub

#End Region
End Class
